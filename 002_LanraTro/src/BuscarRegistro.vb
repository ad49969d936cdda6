' Runs a modal search over clients, suppliers or vehicles, chosen by the shared TablaBuscar value,
' and hands back the chosen record's key in the shared IdBuscar. Load builds the column list and
' the grid columns, then Shown requeries the server and seeds the find panel with CadenaBuscar.
' Every change to the find text or to the match-mode radio group reruns the SQL query into the
' same DataTable. Picking a row by double-click, Enter or Tab stores its id and closes the form
' through CERRAR, the only path that lets FormClosing go through.
Imports System.Drawing.Imaging

Public Class BuscarRegistro

    ''' <summary>
    ''' Column names for the current TablaBuscar; element 0 is always the id column, used as primary
    ''' key and as the value returned, and the order must match what CreateRow returns.
    ''' </summary>
    Private Campos As String()

    ''' <summary>
    ''' One table reused for the form's lifetime: columns are added once on Load, and each refresh
    ''' clears and refills its rows.
    ''' </summary>
    Private tblX As New DataTable("Items")
    Private VistaSQL As String

    ''' <summary>
    ''' Set only by CERRAR; while False, FormClosing cancels user-initiated closes.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Private Sub GridViewITEMS_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.ColumnFilterChanged

        ' Filtering is done on the server, not locally: each change of the find text reruns the
        ' query with that text as the LIKE pattern.
        GridControlITEMS.DataSource = CreateDataTable(tblX, True)

    End Sub

    ''' <summary>
    ''' Every user close is cancelled unless CERRAR set m_cancelar first. The title-bar X and Alt+F4 do
    ''' nothing; only Esc, the Salir button or choosing a record close the form.
    ''' </summary>
    Private Sub BuscarRegistro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If

    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'LOS 2 EVENTOS (KEYDOWN Y SHOWN) SON UNA CAGADA POKE COMO LA MAYORIA DE ACA!!
    'pero rinde resultado en la práctica.
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub BuscarRegistro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'este pushing no se produce si per se estabamos aca tipeando algo en el buscador.
        'PARECE QUE EN EL LOAD LA GRILLA NO TIENE FOCO POR ESO EL PUSHING
        If e.KeyCode = Keys.Enter AndAlso TypeOf ActiveControl Is DevExpress.XtraGrid.Controls.FindControl Then
            ' Enter pressed in the find box moves focus to the first visible row, so the next
            ' Enter selects it.
            GridViewITEMS.FocusedRowHandle = GridViewITEMS.GetVisibleRowHandle(0)
            GridViewITEMS.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            CERRAR()
        End If


    End Sub

    Private Sub BuscarRegistro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' -1 means nothing was chosen; it stays so if the form is closed with Esc or Salir.
        IdBuscar = -1

        GridViewITEMS.OptionsView.RowAutoHeight = True
        GridViewITEMS.OptionsBehavior.KeepFocusedRowOnUpdate = False

        Campos = CreateCampos()

        ' Order matters: CreateDataTable(False) creates tblX's columns from Campos, the primary
        ' key needs those columns, and PERSONALIZAR_GRILLA styles grid columns that exist only
        ' after binding.
        GridControlITEMS.DataSource = CreateDataTable(tblX, False)
        tblX.PrimaryKey = New DataColumn() {tblX.Columns(Campos(0))}
        PERSONALIZAR_GRILLA()

    End Sub

    ''' <summary>
    ''' TablaBuscar must be one of the three handled values; any other value returns Nothing and
    ''' leaves Campos empty.
    ''' </summary>
    Public Function CreateCampos() As Object()

        Select Case TablaBuscar
            Case "Clientes", "Proveedores"
                Return New String() {"ID_ENTIDAD", "ENTIDAD_COMPLETA"}

            Case "Vehiculos"
                Return New String() {"ID_VEHICULO", "PATENTE", "VEHICULO"}

        End Select

        Return Nothing

    End Function


    Private Sub GridControlITEMS_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridControlITEMS.DoubleClick

        ' Hit-testing the mouse position ignores double-clicks on headers or empty space, where
        ' the row handle is negative.
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridViewITEMS.CalcHitInfo(GridControlITEMS.PointToClient(MousePosition))
        If hi.RowHandle < 0 Then Exit Sub
        ' Group rows carry no id, so they cannot be returned.
        If GridViewITEMS.IsGroupRow(GridViewITEMS.FocusedRowHandle) Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        DEVOLVER_REGISTRO()

    End Sub


    Private Sub GridControlITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.KeyDown

        If GridViewITEMS.IsGroupRow(GridViewITEMS.FocusedRowHandle) Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        'se movio de fila o se apreto una tecla de la grilla
        SegundosTranscurridosSU = 0
        ModoAddSimple = False

        Select Case e.KeyCode
            Case Keys.Tab
                ' Tab selects the focused row, the same as Enter and double-click.
                DEVOLVER_REGISTRO()
        End Select

    End Sub

    Private Sub BuscarRegistro_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Second load with Refrescar True; the find text may still be empty here, so the
        ' placeholder query runs.
        GridControlITEMS.DataSource = CreateDataTable(tblX, True)

        ' Controls.Find searches child controls recursively, and element 0 is taken as the grid's
        ' find panel.
        Dim FindC As DevExpress.XtraGrid.Controls.FindControl = TryCast(GridViewITEMS.GridControl.Controls.Find("FindControl", True)(0), DevExpress.XtraGrid.Controls.FindControl)
        FindC.FocusFindEdit()
        ' Copies the caller's search text into the find panel so the search opens already
        ' filtered.
        GridViewITEMS.ApplyFindFilter(CadenaBuscar)

        ' Index 0 is prefix matching (no leading % in CreateDataTable).
        RadioGroupCONTENIDO.SelectedIndex = 0

    End Sub

    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown

        If e.KeyCode = Keys.Enter Then
            DEVOLVER_REGISTRO()
        End If
    End Sub


    Private Sub DEVOLVER_REGISTRO()

        ' Reads the id column of the focused row; with no valid row the value is Nothing.
        IdBuscar = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, Campos(0))

        ' No id: focus returns to the search box, IdBuscar goes back to -1 and the form stays
        ' open.
        If IsNothing(IdBuscar) Then
            Dim FindC As DevExpress.XtraGrid.Controls.FindControl = TryCast(GridViewITEMS.GridControl.Controls.Find("FindControl", True)(0), DevExpress.XtraGrid.Controls.FindControl)
            FindC.FocusFindEdit()

            IdBuscar = -1
        Else
            CERRAR()
        End If

    End Sub


    Private Sub RadioGroupCONTENIDO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupCONTENIDO.SelectedIndexChanged
        GridControlITEMS.DataSource = CreateDataTable(tblX, True)
    End Sub

    Public Function CreateRow(ByVal dr As DataRow) As Object()
        PantallaPrincipal.Cursor = Cursors.WaitCursor

        ' Values come back in Campos order so they line up with the columns CreateDataTable added
        ' to tblX.
        Select Case TablaBuscar
            Case "Clientes"
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1))}

            Case "Proveedores"
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1))}

            Case "Vehiculos"
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2))}
        End Select

        Return Nothing
    End Function

    Private Sub PERSONALIZAR_GRILLA()

        Dim i As Integer = 0

        GridViewITEMS.Images = imageList1

        ' One text editor is shared by all visible columns; empty NullText shows null cells as
        ' blank.
        Dim tedit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit = _
                    TryCast(GridControlITEMS.RepositoryItems.Add("TextEdit"), DevExpress.XtraEditors.Repository.RepositoryItemTextEdit)
        tedit.NullText = String.Empty

        ' The id column is hidden and kept out of the customization form, so the user cannot bring
        ' it back.
        With GridViewITEMS.Columns(Campos(i))
            .Visible = False
            .OptionsColumn.ShowInCustomizationForm = False
            'HAY CASO EN CLIENTES/EMPLEADOS DE VENTANA ANDO QUE LA GRILLA SE COLUMNIZA! y tira opcion de editar
            'vi error que tocaba 2 columnas! una tenia el campo y aca el otro objeto.c. xD
        End With

        i += 1

        Select Case TablaBuscar
            Case "Clientes"
                With GridViewITEMS.Columns(Campos(i))
                    .OptionsColumn.ShowInCustomizationForm = True
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.FixedWidth = True
                    .ColumnEdit = tedit
                    .Width = 600
                    .Caption = "Cliente"
                End With

            Case "Proveedores"
                With GridViewITEMS.Columns(Campos(i))
                    .OptionsColumn.ShowInCustomizationForm = True
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.FixedWidth = True
                    .ColumnEdit = tedit
                    .Width = 600
                    .Caption = "Proveedor"
                End With

            Case "Vehiculos"
                With GridViewITEMS.Columns(Campos(i))
                    .OptionsColumn.ShowInCustomizationForm = True
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.FixedWidth = True
                    .ColumnEdit = tedit
                    .Width = 100
                    .Caption = "Patente"
                End With
                i += 1

                With GridViewITEMS.Columns(Campos(i))
                    .OptionsColumn.ShowInCustomizationForm = True
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.FixedWidth = True
                    .ColumnEdit = tedit
                    .Width = 500
                    .Caption = "Vehículo"
                End With

        End Select


    End Sub


    ''' <summary>
    ''' The parameter shadows the field of the same name; callers pass the field, so the same table
    ''' is filled and returned.
    ''' </summary>
    Public Function CreateDataTable(ByVal tblX As DataTable, ByVal Refrescar As Boolean) As DataTable

        Dim cn As SqlClient.SqlConnection

        Dim sLEFT As String
        Dim sRIGHT As String
        ' Builds the LIKE pattern around the find text: with index 0, "ab" becomes "ab%" (starts
        ' with); otherwise "%ab%" (contains).
        If RadioGroupCONTENIDO.SelectedIndex = 0 Then
            sLEFT = ""
            sRIGHT = "%"
        Else
            sLEFT = "%"
            sRIGHT = "%"
        End If


        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim m As Integer
        Dim cmm As String
        Dim sFILTRO As String = ""

        Dim campo_id As Integer = 0

        'relleno la vistaEntidadesSQL para el momento cuando aun no hay nada cargado
        If Refrescar = False Then
            Select Case TablaBuscar
                Case "Clientes"
                    ' Clients are capped at 250 rows, suppliers and vehicles at 100; the initial
                    ' query compares against a fixed literal instead of a pattern.
                    VistaSQL = "Select TOP 250 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Cliente' and ENTIDAD_COMPLETA='?!'"

                    tblX.Columns.Add(Campos(campo_id), GetType(System.Int32))
                    campo_id += 1

                    tblX.Columns.Add(Campos(campo_id), GetType(System.String))

                Case "Proveedores"
                    VistaSQL = "Select TOP 100 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor' and ENTIDAD_COMPLETA='?!'"

                    tblX.Columns.Add(Campos(campo_id), GetType(System.Int32))
                    campo_id += 1

                    tblX.Columns.Add(Campos(campo_id), GetType(System.String))

                Case "Vehiculos"
                    VistaSQL = "Select TOP 100 ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] WHERE PATENTE='?!'"

                    tblX.Columns.Add(Campos(campo_id), GetType(System.Int32))
                    campo_id += 1

                    tblX.Columns.Add(Campos(campo_id), GetType(System.String))

                    campo_id += 1

                    tblX.Columns.Add(Campos(campo_id), GetType(System.String))

            End Select

        Else

            Select Case TablaBuscar
                Case "Clientes"
                    If GridViewITEMS.FindFilterText = "" Then
                        VistaSQL = "Select TOP 250 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Cliente' and ENTIDAD_COMPLETA='?!'"
                    Else
                        ' Single quotes are stripped before the text is sent as the @FILTRO
                        ' parameter; for example, "O'Brien" in prefix mode becomes "OBrien%".
                        ' User-typed % or _ still act as LIKE wildcards.
                        sFILTRO = sLEFT & Replace(GridViewITEMS.FindFilterText, "'", "") & sRIGHT
                        VistaSQL = "Select TOP 250 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Cliente' and ENTIDAD_COMPLETA like @FILTRO order by ENTIDAD_COMPLETA"
                    End If

                Case "Proveedores"
                    If GridViewITEMS.FindFilterText = "" Then
                        VistaSQL = "Select TOP 100 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor' and ENTIDAD_COMPLETA='?!'"
                    Else
                        sFILTRO = sLEFT & Replace(GridViewITEMS.FindFilterText, "'", "") & sRIGHT
                        VistaSQL = "Select TOP 100 ID_ENTIDAD,ENTIDAD_COMPLETA,TIPO_ENTIDAD FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor' and ENTIDAD_COMPLETA like @FILTRO order by ENTIDAD_COMPLETA"
                    End If

                Case "Vehiculos"
                    If GridViewITEMS.FindFilterText = "" Then
                        VistaSQL = "Select TOP 100 ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] WHERE PATENTE='?!'"
                    Else
                        sFILTRO = sLEFT & Replace(GridViewITEMS.FindFilterText, "'", "") & sRIGHT
                        VistaSQL = "Select TOP 100 ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] WHERE PATENTE like @FILTRO order by PATENTE"
                    End If

            End Select

            'vaiblanquear la tabla para nueva consulta
            tblX.Rows.Clear()
        End If

        cmm = VistaSQL

        cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        da = New SqlClient.SqlDataAdapter(cmm, cn)
        ' @FILTRO is always added; it holds an empty string when the query text has no
        ' placeholder.
        da.SelectCommand.Parameters.AddWithValue("@FILTRO", sFILTRO)

        ds = New DataSet("consulta")

        Try

            Try
                cn.Open()
            Catch ex As Exception
                ' A failed open is reported to the user. The table, already cleared on refresh,
                ' comes back empty.
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then

                Try
                    ' Results are filled into a separate DataSet and copied row by row so tblX
                    ' keeps its typed columns and primary key. A duplicate id makes Rows.Add
                    ' throw, caught below, keeping the rows already added.
                    da.Fill(ds, "consulta")
                    ' Closed right after Fill; if Fill throws, the Dispose calls below still
                    ' release the connection.
                    cn.Close()

                    For m = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblX.Rows.Add(CreateRow(ds.Tables("consulta").Rows(m)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            ds.Dispose()
            da.Dispose()
            cn.Dispose()

        Catch
            ' Catches anything outside the two inner blocks and reports it through the Err object.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returns the same instance each time; callers reassign it as DataSource to rebind the
        ' grid.
        Return tblX
    End Function


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Dim CUAL_WON As String
        CUAL_WON = e.Button.Caption

        ' Dispatch is by button caption text, so renaming the caption silently disables the
        ' button.
        Select Case CUAL_WON

            Case "(F12) Salir"
                CERRAR()

        End Select

    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing would cancel this close like any other
        ' user close.
        m_cancelar = True
        Me.Close()
    End Sub


End Class
