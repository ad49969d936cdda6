' Loads the [OT-COSTOS] rows of the [OT] record whose ID_OT is
' USR_VariablesGlobalesProyecto.mRefSuceso into an editable grid, with an article lookup column
' fed from [VISTA ARTICULOS], and writes each row back to the database as soon as the grid
' validates it. Picking an article prefills description, unit price with VAT added, quantity and
' VAT percentage, and closing any cell editor recomputes IMPORTE from PUNIT and CANTIDAD. The
' form-level tables tblItems and tblArticulos get their columns once during Load and are only
' cleared and refilled after that. Closing is gated by m_cancelar, and each close attempt writes
' the sum of the stored IMPORTE values into [OT].COSTOS.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class OtCostos

    ''' <summary>
    ''' Backing table of the items grid; rows are added positionally, so its column order must match
    ''' the array CreateRow returns for "OT-COSTOS".
    ''' </summary>
    Dim tblItems As New DataTable("OT-COSTOS")
    ''' <summary>
    ''' Data source of the article lookup; its two columns must match the order CreateRow returns
    ''' for "ARTICULOS".
    ''' </summary>
    Dim tblArticulos As New DataTable("ARTICULOS")
    ''' <summary>
    ''' Set only by CERRAR; while it is False, FormClosing cancels closes that the user starts.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub OtCostos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Uses the same registry key that Load restores from, so column changes the user makes
        ' persist between openings.
        Me.GridViewITEMS.SaveLayoutToRegistry("DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysOC")

    End Sub

    Private Sub OtCostos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close goes through only after CERRAR sets m_cancelar; the window's close box and
        ' Alt+F4 are cancelled here, so F12 or the Salir button is the user's only way out.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            'Cancela el cierre del form
            e.Cancel = True
        End If

        ' This runs on every FormClosing, including one just cancelled above, so [OT].COSTOS is
        ' refreshed from the stored rows even when the form stays open; e.g. stored amounts 100
        ' and 250.5 give 350.5.
        Dim comprasSumaItems As Double = USR_SQL.SUMAR_SQL("SELECT SUM(IMPORTE) from [OT-COSTOS] where ID_OT=" & USR_VariablesGlobalesProyecto.mRefSuceso)

        ' The total is formatted by FORMATO_IMPORTE and concatenated into the statement; a False
        ' result only ends the handler early and leaves e.Cancel as already set.
        If Not USR_SQL.EJECUTAR_SQL("update [OT] set COSTOS=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(comprasSumaItems) & " where ID_OT=" & USR_VariablesGlobalesProyecto.mRefSuceso) Then
            Exit Sub
        End If

    End Sub

    Private Sub OtCostos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 leads to the same CERRAR path as the "(F12) Salir" button.
        Select Case e.KeyCode

            Case Keys.F12
                CERRAR()

        End Select

    End Sub

    Private Sub OtCostos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both tables are built with Refrescar False here, which adds their columns; adding the
        ' same column names twice to a DataTable throws, so any later reload must pass True.
        Me.GridControlITEMS.DataSource = CreateDataTableITEMS(False)

        Me.RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(False)
        ' The lookup popup opens as soon as the user starts typing in the cell.
        Me.RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True

        ' Restores the layout that FormClosed saved under the same key.
        Me.GridViewITEMS.RestoreLayoutFromRegistry("DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysOC")

        Me.GridViewITEMS.Focus()
        ' Focus goes to the last visible row; when a new-item row is enabled, MovePrev steps one
        ' row back, aiming at the last stored line rather than the new-item row when that row sits
        ' at the bottom.
        GridViewITEMS.MoveLastVisible()
        If Me.GridViewITEMS.OptionsView.NewItemRowPosition <> DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None Then
            GridViewITEMS.MovePrev()
        End If

    End Sub

    ''' <summary>
    ''' Copies a fetched row into an object array in the exact column order of tblItems or
    ''' tblArticulos so Rows.Add can take it as is; any other table name returns Nothing, and a
    ''' column missing from dr makes the indexer throw.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case "OT-COSTOS"
                Return New Object() {dr("ID_CO"), dr("ID_OT"), dr("FECHA"), dr("ID_ARTICULO"), dr("DESCRIPCION"), dr("CANTIDAD"), dr("PUNIT"), dr("IMPORTE"), dr("OBSERVACIONES"), dr("PORC_IVA"), dr("IVA")}

            Case "ARTICULOS"
                Return New Object() {dr("ID_ARTICULO"), dr("DESCRIPCION")}

            Case Else
                Return Nothing

        End Select

    End Function

    ''' <summary>
    ''' Fills tblArticulos from [VISTA ARTICULOS] ordered by DESCRIPCION. With Refrescar False it
    ''' first defines the columns and, after a successful fill, adds the lookup's view columns and
    ''' binds the lookup; with True it only clears and reloads rows, keeping the existing binding.
    ''' Errors go to PROCESAR_ERROR and the table is still returned, then possibly empty or partly
    ''' filled.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(Integer))
            tblArticulos.Columns.Add("DESCRIPCION", GetType(String))
        Else
            tblArticulos.Rows.Clear()
        End If

        Dim consulta As String = "Select ID_ARTICULO,DESCRIPCION from [VISTA ARTICULOS] ORDER BY DESCRIPCION"

        'parametros de conexion
        Dim objCon As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        'parametros del DataAdapter
        Dim dataAdapter As New SqlClient.SqlDataAdapter(consulta, objCon)

        'Declaramos un Nuevo DataSet
        Dim dataset As New DataSet("consulta")
        Try
            Try
                ' A failed open is reported; the State check below then skips the fill and the
                ' table is returned without rows.
                objCon.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", CStr(Err.Number), ex.Message, True, False)
            End Try

            'Si el estado de la conexión es Open entonces
            If objCon.State = ConnectionState.Open Then
                Try
                    'Creamos el DataSet con los registros
                    'de nuestro DataAdapter
                    dataAdapter.Fill(dataset, "consulta")

                    ' The rows are already in the DataSet, so the connection is closed before
                    ' copying them.
                    objCon.Close()

                    For i As Integer = 0 To dataset.Tables("consulta").Rows.Count - 1
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", dataset.Tables("consulta").Rows(i)))
                    Next


                    If Not Refrescar Then

                        Dim dgcAnio As DevExpress.XtraGrid.Columns.GridColumn

                        ' ID_ARTICULO is added to the popup view but hidden: it is the value the
                        ' cell stores, while users see only descriptions.
                        dgcAnio = Me.RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        dgcAnio.VisibleIndex = 0
                        dgcAnio.Visible = False

                        Dim dgcBoleto As DevExpress.XtraGrid.Columns.GridColumn
                        dgcBoleto = Me.RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("DESCRIPCION")

                        ' The description column has a fixed width and cannot be resized, moved or
                        ' hidden by the user.
                        With dgcBoleto
                            .VisibleIndex = 1
                            .Caption = "Artículo"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False

                        End With


                        With Me.RepositoryItemGridLookUpEditARTICULOS
                            .DataSource = Me.tblArticulos
                            .NullText = "[Elija un Artículo]"
                            ' The grid cell holds ID_ARTICULO and shows the matching DESCRIPCION;
                            ' NullText appears while no article is chosen.
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "DESCRIPCION"
                        End With

                    End If

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", CStr(Err.Number), ex.Message, True, False)
                Finally

                End Try
            End If

            objCon.Dispose()

        Catch
            ' This outer Catch has no exception variable, so the error number and text come from
            ' the VB Err object.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", CStr(Err.Number), Err.Description, True, False)

            Err.Clear()

        End Try

        Return tblArticulos

    End Function
    ''' <summary>
    ''' Same load pattern as CreateDataTableARTICULOS, filtered to the current mRefSuceso and
    ''' ordered by ID_CO; although the query selects every column, CreateRow keeps only the eleven
    ''' that tblItems defines.
    ''' </summary>
    Public Function CreateDataTableITEMS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblItems.Columns.Add("ID_CO", GetType(Integer))
            tblItems.Columns.Add("ID_OT", GetType(Integer))
            tblItems.Columns.Add("FECHA", GetType(DateTime))
            tblItems.Columns.Add("ID_ARTICULO", GetType(Integer))
            tblItems.Columns.Add("DESCRIPCION", GetType(String))
            tblItems.Columns.Add("CANTIDAD", GetType(Double))
            tblItems.Columns.Add("PUNIT", GetType(Double))
            tblItems.Columns.Add("IMPORTE", GetType(Double))
            tblItems.Columns.Add("OBSERVACIONES", GetType(String))
            tblItems.Columns.Add("PORC_IVA", GetType(Double))
            tblItems.Columns.Add("IVA", GetType(Double))

        Else
            tblItems.Rows.Clear()
        End If

        Dim consulta As String = "Select * from [OT-COSTOS] where ID_OT=@ID_OT ORDER BY ID_CO"

        'parametros de conexion
        Dim objCon As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        'parametros del DataAdapter
        Dim dataAdapter As New SqlClient.SqlDataAdapter(consulta, objCon)
        ' The record ID is passed as a parameter here, unlike the concatenated ID in the
        ' close-time SQL.
        dataAdapter.SelectCommand.Parameters.AddWithValue("@ID_OT", USR_VariablesGlobalesProyecto.mRefSuceso)

        'Declaramos un Nuevo DataSet
        Dim dataset As New DataSet("consulta")
        Try
            Try
                objCon.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", CStr(Err.Number), ex.Message, True, False)
            End Try

            'Si el estado de la conexión es Open entonces
            If objCon.State = ConnectionState.Open Then
                Try
                    'Creamos el DataSet con los registros
                    'de nuestro DataAdapter
                    dataAdapter.Fill(dataset, "consulta")

                    objCon.Close()

                    For i As Integer = 0 To dataset.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("OT-COSTOS", dataset.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", CStr(Err.Number), ex.Message, True, False)
                Finally

                End Try
            End If

            objCon.Dispose()

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", CStr(Err.Number), Err.Description, True, False)

            Err.Clear()

        End Try

        Return tblItems

    End Function

    ''' <summary>
    ''' A new grid row starts with only FECHA set, taken from the server; the other fields stay
    ''' DBNull until ValidatingEditor or HiddenEditor fill them.
    ''' </summary>
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow

        Dim View As GridView = CType(sender, GridView)

        Dim f As KRN_FuncionesGenerales.FuncionesGenerales
        f = New KRN_FuncionesGenerales.FuncionesGenerales
        View.SetRowCellValue(View.FocusedRowHandle, "FECHA", f.DEVOLVER_FECHA_SERVER(True))

        f = Nothing


    End Sub


    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException

        ' When ValidateRow sets e.Valid to False, the grid shows no message and keeps the row
        ' open; the column error set there is the user's only cue.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction

    End Sub

    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown

        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete in the grid goes to ELIMINAR_FILA_ACTUAL, which asks for confirmation
                ' first; every other key is left to the grid.
                ELIMINAR_FILA_ACTUAL()

            Case Else
                Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' Persists a row when the grid leaves it: ID_ARTICULO and DESCRIPCION are required,
    ''' OBSERVACIONES gets a default, then a negative RowHandle (the new-item row) is inserted and
    ''' any other row is updated by ID_CO. Setting e.Valid to False keeps the user on the row and
    ''' nothing is written.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow

        Dim f As New KRN_FuncionesGenerales.FuncionesGenerales

        Dim mView As GridView = CType(sender, GridView)

        mView.ClearColumnErrors() ' clear the existing errors


        ' A DBNull cell's ToString is an empty string, which VB's = treats as equal to
        ' vbNullString, so an unset article stops validation here.
        If e.Row.Item("ID_ARTICULO").ToString = vbNullString Then
            mView.SetColumnError(mView.Columns("ID_ARTICULO"), "Debe ingresar al menos un item.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("DESCRIPCION").ToString = vbNullString Then
            mView.SetColumnError(mView.Columns("DESCRIPCION"), "Ingrese una breve descripción del item.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("OBSERVACIONES").ToString = vbNullString Then
            e.Row.Item("OBSERVACIONES") = "(Sin detallar)"
        End If


        Dim mEvento As Integer

        If mView.IsNewItemRow(mView.FocusedRowHandle) Then
            mEvento = 0
        Else
            mEvento = 1
        End If

        ' IMPORTE must hold a number by now; HiddenEditor fills it whenever an editor closes.
        Dim mImporte As Double = CDbl(e.Row.Item("IMPORTE").ToString)

        ' Apostrophes are stripped from both text fields before storing, the same as on the update
        ' path below.
        If e.RowHandle < 0 Then
            Try
                ' ID_CO is written back to the grid row so later edits update this record and
                ' Delete can target it; it is the identity generated by this same insert.
                e.Row.Item("ID_CO") = USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("insert into [OT-COSTOS] (ID_OT,FECHA,ID_ARTICULO,DESCRIPCION,CANTIDAD,PUNIT,IMPORTE,OBSERVACIONES,PORC_IVA,IVA) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9); SELECT CAST(SCOPE_IDENTITY() AS INT)", USR_VariablesGlobalesProyecto.mRefSuceso, e.Row.Item("FECHA"), e.Row.Item("ID_ARTICULO"), Replace(e.Row.Item("DESCRIPCION").ToString, "'", ""), e.Row.Item("CANTIDAD"), e.Row.Item("PUNIT"), mImporte, Replace(e.Row.Item("OBSERVACIONES").ToString, "'", ""), e.Row.Item("PORC_IVA"), e.Row.Item("IVA"))

            Catch ex As Exception
                ' A failed insert is reported and the row stays invalid, so the user can correct
                ' and retry without a partial record in the grid.
                KRN_ManejoDeErrores.PROCESAR_ERROR("GridViewITEMS_ValidateRow", CStr(Err.Number), ex.Message, True, False)
                e.Valid = False
                Exit Sub

            End Try

        End If

        ' Existing rows are updated by the ID_CO they were loaded with or received from the
        ' insert.
        If e.RowHandle > -1 Then
            Try
                Using cmd As New SqlClient.SqlCommand("update [OT-COSTOS] set FECHA=@FECHA,ID_ARTICULO=@ID_ARTICULO,DESCRIPCION=@DESCRIPCION,CANTIDAD=@CANTIDAD,PUNIT=@PUNIT,IMPORTE=@IMPORTE,OBSERVACIONES=@OBSERVACIONES,PORC_IVA=@PORC_IVA,IVA=@IVA WHERE ID_CO=@ID_CO")
                    cmd.Parameters.AddWithValue("@FECHA", e.Row.Item("FECHA"))
                    cmd.Parameters.AddWithValue("@ID_ARTICULO", e.Row.Item("ID_ARTICULO"))
                    cmd.Parameters.AddWithValue("@DESCRIPCION", Replace(e.Row.Item("DESCRIPCION").ToString, "'", ""))
                    cmd.Parameters.AddWithValue("@CANTIDAD", e.Row.Item("CANTIDAD"))
                    cmd.Parameters.AddWithValue("@PUNIT", e.Row.Item("PUNIT"))
                    cmd.Parameters.AddWithValue("@IMPORTE", e.Row.Item("IMPORTE"))
                    cmd.Parameters.AddWithValue("@OBSERVACIONES", Replace(e.Row.Item("OBSERVACIONES").ToString, "'", ""))
                    cmd.Parameters.AddWithValue("@PORC_IVA", e.Row.Item("PORC_IVA"))
                    cmd.Parameters.AddWithValue("@IVA", e.Row.Item("IVA"))
                    cmd.Parameters.AddWithValue("@ID_CO", e.Row.Item("ID_CO"))

                    ' A False result means the error was already reported inside EjecutarComando;
                    ' the row stays invalid.
                    If Not EjecutarComando(cmd) Then
                        e.Valid = False
                        Exit Sub
                    End If
                End Using

            Catch ex As Exception
                ' Any exception not handled inside EjecutarComando is rethrown wrapped, with the
                ' original details in its message.
                Throw New Exception("Update error :" & ex.ToString)

            End Try

        End If

        f = Nothing

    End Sub

    ''' <summary>
    ''' Opens a new connection for each command, attaches it and runs the command; any error is
    ''' reported and turned into False, and Using closes the connection on every path.
    ''' </summary>
    Private Function EjecutarComando(ByVal comando As SqlClient.SqlCommand) As Boolean
        Using objCon As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            comando.Connection = objCon
            Try
                objCon.Open()
                comando.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("EjecutarComando", CStr(Err.Number), ex.Message, True, False)
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs before an edited value is committed to its cell and replaces empty entries with
    ''' defaults; choosing an article also prefills the rest of the row.
    ''' </summary>
    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor

        Dim View As GridView = CType(sender, GridView)

        View.ClearColumnErrors()

        Select Case View.FocusedColumn.FieldName.ToUpper


            Case "FECHA"

                ' An empty date falls back to the server date, the same value InitNewRow uses.
                If e.Value = Nothing Then


                    Dim f As KRN_FuncionesGenerales.FuncionesGenerales
                    f = New KRN_FuncionesGenerales.FuncionesGenerales
                    e.Value = f.DEVOLVER_FECHA_SERVER(True)
                    f = Nothing

                End If

            Case "ID_ARTICULO"

                If e.Value = Nothing Then

                    ' An empty article falls back to ID 1.
                    e.Value = 1

                End If

                ' The lines below read USR_VariablesGlobalesProyecto.mItemVenta right after this
                ' call, so they rely on it having been set for e.Value.
                USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(1, e.Value, False)

                View.SetRowCellValue(View.FocusedRowHandle, "DESCRIPCION", USR_VariablesGlobalesProyecto.mItemVenta.Descripcion)
                ' The unit price is stored with VAT included: PUnitario 100 with PorcIva 21 gives
                ' 100 × 1.21 = 121; IVA and IMPORTE are zeroed here and HiddenEditor recomputes
                ' them once the editor closes.
                View.SetRowCellValue(View.FocusedRowHandle, "PUNIT", USR_VariablesGlobalesProyecto.mItemVenta.PUnitario * (1 + (USR_VariablesGlobalesProyecto.mItemVenta.PorcIva / 100)))
                View.SetRowCellValue(View.FocusedRowHandle, "CANTIDAD", 1)
                View.SetRowCellValue(View.FocusedRowHandle, "PORC_IVA", USR_VariablesGlobalesProyecto.mItemVenta.PorcIva)
                View.SetRowCellValue(View.FocusedRowHandle, "IVA", 0)
                View.SetRowCellValue(View.FocusedRowHandle, "IMPORTE", 0)

            Case "CANTIDAD"

                If e.Value = Nothing Then

                    e.Value = 0

                End If

            Case "PUNIT"

                If e.Value = Nothing Then

                    e.Value = 0

                End If

            Case "PORC_IVA"

                If e.Value = Nothing Then

                    e.Value = 0

                    Exit Sub

                End If

            Case "IVA"

                If e.Value = Nothing Then

                    e.Value = 0

                    Exit Sub

                End If

            Case "IMPORTE"

                If e.Value = Nothing Then

                    e.Value = 0

                    Exit Sub

                End If


        End Select


    End Sub


    ''' <summary>
    ''' Deletes the focused stored row after confirmation; negative handles and the new-item row are
    ''' skipped because they have no ID_CO in the database. The grid row is removed only when
    ''' ELIMINAR_REGISTRO_GENERAL reports success, so a failed DELETE leaves the grid unchanged.
    ''' </summary>
    Public Sub ELIMINAR_FILA_ACTUAL()

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = Me.GridControlITEMS.FocusedView

        If View.FocusedRowHandle < 0 Then Exit Sub
        If View.IsNewItemRow(View.FocusedRowHandle) Then Exit Sub

        If XtraMessageBox.Show("Desea eliminar el registro [ " & View.GetRowCellDisplayText(View.FocusedRowHandle, "DESCRIPCION") & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' ID_CO is read from the grid cell and concatenated into the statement.
        If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OT-COSTOS] where ID_CO=" & View.GetRowCellValue(View.FocusedRowHandle, "ID_CO")) Then

            Exit Sub

        Else

            View.DeleteRow(View.FocusedRowHandle)
            View.LayoutChanged()

        End If

    End Sub

    ''' <summary>
    ''' The lookup's button with index 1 opens AbmArticulos in add mode through the global flags set
    ''' below; a non-empty ValorNuevoSimple afterwards means an article was added, and only then is
    ''' the list reloaded and the value placed in the open editor.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick

        Select Case e.Button.Index

            Case 1

                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                AbmArticulos.ShowDialog()

                ' Disposing the default form instance means the next use of AbmArticulos gets a
                ' new one.
                AbmArticulos.Dispose()

                USR_VariablesGlobalesProyecto.ModoAddSimple = False


                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                Application.DoEvents()

                PantallaPrincipal.Cursor = Cursors.WaitCursor
                ' Refrescar True reloads only the rows; the columns and lookup binding from Load
                ' stay in place.
                CreateDataTableARTICULOS(True)
                PantallaPrincipal.Cursor = Cursors.Default

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then
                    If Me.GridViewITEMS.ActiveEditor IsNot Nothing Then
                        Me.GridViewITEMS.ActiveEditor.EditValue = USR_VariablesGlobalesProyecto.ValorNuevoSimple

                    End If

                End If

                ' Reset so the next add through the lookup starts from an empty value.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""


        End Select

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' The button is matched by its caption text, so the caption and this string must stay
        ' identical.
        Select Case e.Button.Caption

            Case "(F12) Salir"

                CERRAR()

        End Select

    End Sub

    ''' <summary>
    ''' The flag must be set before Close so that FormClosing lets this close through.
    ''' </summary>
    Private Sub CERRAR()
        Me.m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' After any cell editor closes, sets IMPORTE to PUNIT × CANTIDAD for the focused row; mImporte
    ''' holds the quantity until that product, e.g. 121 × 3 = 363. When the closed editor was
    ''' ID_ARTICULO, IVA is also set to the article's PorcIva applied to PUNIT: 21% of 121 gives
    ''' 25.41. A DBNull in PUNIT, CANTIDAD or ID_ARTICULO skips the whole recompute.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor

        Dim mImporte As Double
        Dim mPorcIva, mIva, mPUNIT As Double

        Dim m_view As GridView = CType(sender, GridView)

        If IsDBNull(m_view.GetRowCellValue(m_view.FocusedRowHandle, "PUNIT")) Then Exit Sub
        If IsDBNull(m_view.GetRowCellValue(m_view.FocusedRowHandle, "CANTIDAD")) Then Exit Sub
        If IsDBNull(m_view.GetRowCellValue(m_view.FocusedRowHandle, "ID_ARTICULO")) Then Exit Sub


        mPUNIT = m_view.GetRowCellValue(m_view.FocusedRowHandle, "PUNIT")
        mImporte = m_view.GetRowCellValue(m_view.FocusedRowHandle, "CANTIDAD")

        If m_view.FocusedColumn.FieldName = "ID_ARTICULO" Then

            If IsNothing(m_view.GetRowCellValue(m_view.FocusedRowHandle, "ID_ARTICULO")) Then

                mIva = 0

            Else

                ' Reloads mItemVenta for the chosen article, so its PorcIva is current when IVA is
                ' computed on the next line.
                USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(1, m_view.GetRowCellValue(m_view.FocusedRowHandle, "ID_ARTICULO"), False)

                mIva = USR_VariablesGlobalesProyecto.mItemVenta.PorcIva / 100 * mPUNIT

            End If

            m_view.SetRowCellValue(m_view.FocusedRowHandle, "IVA", mIva)

        End If

        m_view.SetRowCellValue(m_view.FocusedRowHandle, "IMPORTE", mPUNIT * mImporte)


    End Sub

End Class
