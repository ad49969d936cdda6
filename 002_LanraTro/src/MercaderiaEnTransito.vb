' Lists items of merchandise in transit from the [VISTA MET] view in a grid, filtered by status
' and optionally by a work-order reference, and lets the user record a manual receipt by
' double-clicking a row. Load fills Campos, creates the shared DataTable tbl with its columns once
' and binds it to the grid. Every later reload goes through CreateDataTable(True), which clears
' tbl's rows and refills them, so the grid keeps the same data source. The status radio group, the
' search button, the work-order controls and the double-click handler all trigger that reload.
' When the OrdenTrabajo form is open, its order number drives the reference filter and the
' work-order controls are locked.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraGrid.Columns

Imports System.Drawing
Imports System.ComponentModel
Imports DevExpress.LookAndFeel


Public Class MercaderiaEnTransito

    ''' <summary>
    ''' F12 closes the form, the same action as the "(F12) Salir" button in BOTONERA.
    ''' </summary>
    Private Sub MercaderiaEnTransito_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F12 : Me.Close()

        End Select
    End Sub
    Private Sub MercaderiaEnTransito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Campos must be filled before CreateDataTable, which names its columns and reads query
        ' rows through it. The False call adds the columns and loads the first rows, and its
        ' return is the tbl instance that stays bound to the grid.
        Campos = CreateCampos()
        GridControlITEMS.DataSource = CreateDataTable(False)
        Centrar(Me)

        ' With the work-order form open, the OT option is set and locked and shows that form's
        ' number. CreateDataTable takes the reference straight from OrdenTrabajo in this case, so
        ' txtNroOT is only displayed.
        If EstaAbierto(OrdenTrabajo) Then
            RadioGroupOT.SelectedIndex = 1
            txtNroOT.Text = OrdenTrabajo.txtNroComprobante.Text
            txtNroOT.Enabled = False
            RadioGroupOT.Enabled = False
        End If

        CreateDataTable(True)
    End Sub
    ''' <summary>
    ''' Column names in a fixed order shared by the table columns, the SELECT lists and CreateRow.
    ''' Index i here must match the i-th column added to tbl.
    ''' </summary>
    Private Campos() As String
    ''' <summary>
    ''' The underlying array is a String(), so assigning this Object() result back to the String()
    ''' field Campos succeeds.
    ''' </summary>
    Public Function CreateCampos() As Object()
        Dim lista() As String = _
            {"ID_MET", "FECHA_PED", "CODIGO", "DESCRIPCION", "PROVEEDOR", "CANT_PEDIDA", "PLAZO_ENTREGA", _
            "EXISTENCIA_REAL", "CUMPLIDO_B", "ID_ENTIDAD", "ID_ARTICULO", "REFERENCIA", "CANT_RECIBIDA"}

        CreateCampos = lista
    End Function
    ''' <summary>
    ''' Copies the thirteen Campos columns of a query row into an array in tbl's column order, ready
    ''' for Rows.Add. Only "ITEMS" is handled, and any other name yields Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ITEMS"
                Dim oValues(12) As Object
                oValues(0) = dr.Item(Me.Campos(0))
                oValues(1) = dr.Item(Me.Campos(1))
                oValues(2) = dr.Item(Me.Campos(2))
                oValues(3) = dr.Item(Me.Campos(3))
                oValues(4) = dr.Item(Me.Campos(4))
                oValues(5) = dr.Item(Me.Campos(5))
                oValues(6) = dr.Item(Me.Campos(6))
                oValues(7) = dr.Item(Me.Campos(7))
                oValues(8) = dr.Item(Me.Campos(8))
                oValues(9) = dr.Item(Me.Campos(9))
                oValues(10) = dr.Item(Me.Campos(10))
                oValues(11) = dr.Item(Me.Campos(11))
                oValues(12) = dr.Item(Me.Campos(12))

                CreateRow = oValues
        End Select
    End Function
    ''' <summary>
    ''' Call with False only once: it adds tbl's columns, and adding the same names a second time
    ''' would throw. True keeps the schema and just clears the rows. Both paths then query, refill
    ''' and return the same tbl.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        ' NO BORRAR
        ' Solo vuelvo a crear el DataTable si es necesario
        If Not Refrescar Then
            tbl.Columns.Add(Campos(0), GetType(Int32))      'ID
            tbl.Columns.Add(Campos(1), GetType(DateTime))    'FECHA DE PEDIDO 
            tbl.Columns.Add(Campos(2), GetType(String))     'CODIGO
            tbl.Columns.Add(Campos(3), GetType(String))     'DESCRIPCION
            tbl.Columns.Add(Campos(4), GetType(String))     'PROVEEDOR
            tbl.Columns.Add(Campos(5), GetType(Int32))      'CANT PEDIDA
            tbl.Columns.Add(Campos(6), GetType(DateTime))   'PLAZO ENTREGA
            tbl.Columns.Add(Campos(7), GetType(Int32))      'EXISTENCIAS
            tbl.Columns.Add(Campos(8), GetType(Boolean))    'CUMPLIDO
            tbl.Columns.Add(Campos(9), GetType(Int32))      'ENID
            tbl.Columns.Add(Campos(10), GetType(Int32))     'ARTID
            tbl.Columns.Add(Campos(11), GetType(String))    'REFERENCIA
            tbl.Columns.Add(Campos(12), GetType(Int32))     'CANT_RECIBIDA

        Else
            tbl.Rows.Clear()
        End If

        Dim cnn As SqlClient.SqlConnection
        Dim dta As SqlClient.SqlDataAdapter
        Dim ds As DataSet

        Dim SQL As String

        ' The status filter picks the WHERE clause: 0 pending (CUMPLIDO_B <> 1), 1 fulfilled, 2
        ' overdue and not fulfilled, and 3 has no WHERE at all.
        Select Case RadioGroupMET.SelectedIndex
            Case 0  'ITEMS PENDIENTES
                SQL = "Select " + _
                "ID_MET," + _
                "FECHA_PED," + _
                "CODIGO," + _
                "DESCRIPCION," + _
                "PROVEEDOR," + _
                "CANT_PEDIDA," + _
                "PLAZO_ENTREGA," + _
                "EXISTENCIA_REAL," + _
                "CUMPLIDO_B," + _
                "ID_ENTIDAD," + _
                "ID_ARTICULO," + _
                "REFERENCIA," + _
                "CANT_RECIBIDA" + _
                    " from [VISTA MET]" + _
                    " where CUMPLIDO_B <> 1 "

            Case 1  'ITEMS CUMPLIDOS
                SQL = "Select " + _
                "ID_MET," + _
                "FECHA_PED," + _
                "CODIGO," + _
                "DESCRIPCION," + _
                "PROVEEDOR," + _
                "CANT_PEDIDA," + _
                "PLAZO_ENTREGA," + _
                "EXISTENCIA_REAL," + _
                "CUMPLIDO_B," + _
                "ID_ENTIDAD," + _
                "ID_ARTICULO," + _
                "REFERENCIA," + _
                "CANT_RECIBIDA" + _
                    " from [VISTA MET]" + _
                    " where CUMPLIDO_B = 1 "

            Case 2  'ITEMS VENCIDOS
                Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
                ' Overdue means the delivery deadline is before the date from
                ' DEVOLVER_FECHA_SERVER, which is embedded as a quoted literal.
                SQL = "Select " + _
                                  "ID_MET," + _
                                  "FECHA_PED," + _
                                  "CODIGO," + _
                                  "DESCRIPCION," + _
                                  "PROVEEDOR," + _
                                  "CANT_PEDIDA," + _
                                  "PLAZO_ENTREGA," + _
                                  "EXISTENCIA_REAL," + _
                                  "CUMPLIDO_B," + _
                                  "ID_ENTIDAD," + _
                                  "ID_ARTICULO," + _
                                  "REFERENCIA," + _
                                  "CANT_RECIBIDA" + _
                                      " from [VISTA MET]" + _
                                      " where PLAZO_ENTREGA < '" & FG.DEVOLVER_FECHA_SERVER(False) & "' and CUMPLIDO_B <> 1 "
                FG = Nothing

            Case 3  'TODOS LOS ITEMS
                SQL = "Select " + _
                "ID_MET," + _
                "FECHA_PED," + _
                "CODIGO," + _
                "DESCRIPCION," + _
                "PROVEEDOR," + _
                "CANT_PEDIDA," + _
                "PLAZO_ENTREGA," + _
                "EXISTENCIA_REAL," + _
                "CUMPLIDO_B," + _
                "ID_ENTIDAD," + _
                "ID_ARTICULO," + _
                "REFERENCIA," + _
                "CANT_RECIBIDA" + _
                    " from [VISTA MET] "

            Case Else
                Stop
        End Select

        ' Referencia stays Nothing when no work order applies, and then no filter or parameter is
        ' added. Case 3 has no WHERE yet, so the reference filter opens one, while the other cases
        ' extend theirs with "and".
        Dim Referencia As String = Nothing
        If EstaAbierto(OrdenTrabajo) Then
            ' Example: talonario 0001 and comprobante 00000123 give OTC-X-0001-00000123.
            Referencia = "OTC-" & "X" & "-" & OrdenTrabajo.txtNroTalonario.Text & "-" & OrdenTrabajo.txtNroComprobante.Text
            If RadioGroupMET.SelectedIndex = 3 Then
                SQL = SQL & " where REFERENCIA=@REFERENCIA"
            Else
                SQL = SQL & " and REFERENCIA=@REFERENCIA"
            End If
        ElseIf RadioGroupOT.SelectedIndex = 1 And txtNroOT.Text <> "" Then
            ' Without the work-order form, the talonario comes from key TAL_OT through
            ' MASCARA_CEROS with width 4. The number comes from txtNroOT, which LostFocus has
            ' already formatted with width 8.
            Referencia = "OTC-" & "X" & "-" & MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_OT", "N")), 4) & "-" & txtNroOT.Text
            If RadioGroupMET.SelectedIndex = 3 Then
                SQL = SQL & " where REFERENCIA=@REFERENCIA"
            Else
                SQL = SQL & " and REFERENCIA=@REFERENCIA"
            End If

        End If

        SQL = SQL & " order by PLAZO_ENTREGA"

        ' CENTINELA 
        cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        dta = New SqlClient.SqlDataAdapter(SQL, cnn)
        If Referencia IsNot Nothing Then
            ' The reference travels as a parameter rather than being concatenated into the SQL
            ' text.
            dta.SelectCommand.Parameters.AddWithValue("@REFERENCIA", Referencia)
        End If
        ds = New DataSet("consulta")
        Try

            Try
                cnn.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' If the open fails the error is reported, and the grid is left with no rows.
            If cnn.State = ConnectionState.Open Then
                Try
                    dta.Fill(ds, "consulta")
                    ' The connection is closed right after Fill, before the rows are copied into
                    ' tbl.
                    cnn.Close()
                    Dim iRows As Integer
                    ' Rows are appended in the query's PLAZO_ENTREGA order through CreateRow.
                    For iRows = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(Me.CreateRow("ITEMS", ds.Tables("consulta").Rows(iRows)))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ds.Dispose()
            dta.Dispose()
            cnn.Dispose()
        Catch ex As Exception
            ' Reports any other failure and resets the Err object. An exception raised here skips
            ' the Dispose calls above.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returns tbl whether or not the load succeeded. After a failure it holds only the rows
        ' added before the error.
        Return Me.tbl
    End Function
    ''' <summary>
    ''' The single table bound to GridControlITEMS at load; reloads change it in place.
    ''' </summary>
    Private tbl As New DataTable("met")


    ''' <summary>
    ''' Reloads with the current status and work-order selections.
    ''' </summary>
    Private Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        CreateDataTable(True)
    End Sub

    Private Sub GridControlITEMS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlITEMS.DoubleClick

        ' The hit test drops double-clicks on headers, empty space and other non-row areas, which
        ' have negative handles. The rest of the handler works on the focused row.
        Dim info As GridHitInfo = GridViewITEMS.CalcHitInfo(GridControlITEMS.PointToClient(MousePosition))
        If info.RowHandle < 0 Then
            Return
        End If

        If GridViewITEMS.IsGroupRow(GridViewITEMS.FocusedRowHandle) = True Then
            Return
        End If


        If Me.GridViewITEMS.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' CUMPLIDO_B arrives as a Boolean turned into text, so both English and Spanish spellings
        ' of true are checked. Fulfilled items can't be discounted again.
        Dim cumplido As String = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CUMPLIDO_B")
        If cumplido = "True" Or cumplido = "Verdadero" Then
            Exit Sub
        End If

        ' Restan is the quantity still outstanding, e.g. 10 ordered and 4 received give 6. It is
        ' computed on the line labelled 1, so a non-numeric entry jumps back, recomputes it and
        ' prompts again.
        Dim Restan As Int32
1:      Restan = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CANT_PEDIDA") - GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CANT_RECIBIDA")



        ' The prompt defaults to Restan. Cancel or an empty entry returns an empty string and ends
        ' the handler without reloading.
        Dim aa As String = InputBox("Ingrese cantidad actual a descontar", "Descuento Manual", Restan)
        If aa = "" Then Exit Sub

        If Not IsNumeric(aa) Then GoTo 1

        ' Accepts 0 through Restan inclusive: with Restan 6, an entry of 6 is discounted and 7
        ' shows the warning. A decimal entry passes IsNumeric and is rounded by CInt.
        If Not CInt(aa) < 0 And Not CInt(aa) > Restan Then

            ' Looks up ID_OT in OT by the row's REFERENCIA. DESCONTAR_MET then gets it along with
            ' the article, the quantity and the reference.
            Dim CompraOT1 As String = DEVOLUCION_PRIMARIA("OT", "REFERENCIA", "ID_OT", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA"), True)

            If Not DESCONTAR_MET(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_ARTICULO"), CInt(aa), CompraOT1, _
                                 GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA")) Then

                XtraMessageBox.Show("Hubo un error en descuento manual MET.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
                ' On success an event is logged against the reference. The remaining figure is
                ' Restan minus the entry, e.g. 6 - 4 = 2.
                INGRESAR_SUCESO(msUsuarioActivo, GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA"),
                                "Se recibió ( " & aa & " ) items de ( " & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CANT_PEDIDA") &
                                " ) solicitados del artículo [" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CODIGO") & "], restan " & Restan - CDbl(aa) & " unidades.")

                ' Refreshes the open work order's events button so the new event shows there.
                If EstaAbierto(OrdenTrabajo) Then
                    OrdenTrabajo.ACTUALIZAR_BOTON_SUCESOS()
                End If

            End If

        Else
            XtraMessageBox.Show("El número debe ser menor o igual al número de piezas pedido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        ' Reached after success, failure or rejection alike, so the grid again shows the stored
        ' quantities.
        CreateDataTable(True)

    End Sub

    Private Sub RadioGroupMET_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupMET.SelectedIndexChanged
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Colours each cell of a row by its state: overdue and unfulfilled get dark red with white
    ''' text, fulfilled gets light green, and anything else gold. Rows with an empty PLAZO_ENTREGA
    ''' keep the default look.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle
        Dim View As GridView = TryCast(sender, GridView)

        Dim cumplido As String = View.GetRowCellValue(e.RowHandle, View.Columns("CUMPLIDO_B"))

        If View.GetRowCellValue(e.RowHandle, "PLAZO_ENTREGA").ToString <> "" Then
            ' The deadline is read from the cell's display text, converted with CDate and held as
            ' a String for the comparison with the server date.
            Dim ts As String = CDate(View.GetRowCellDisplayText(e.RowHandle, View.Columns("PLAZO_ENTREGA")))

            ' A new FuncionesGenerales and a server-date call are made for each cell styled.
            Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
            If ts < FG.DEVOLVER_FECHA_SERVER(False) And (cumplido = "False" Or cumplido = "Falso") Then
                e.Appearance.BackColor = Color.FromArgb(&HC0, 0, 0)
                e.Appearance.ForeColor = Color.WhiteSmoke
            ElseIf cumplido = "True" Or cumplido = "Verdadero" Then
                e.Appearance.BackColor = Color.LightGreen
                e.Appearance.ForeColor = Color.Black
            Else
                e.Appearance.BackColor = Color.Gold
                e.Appearance.ForeColor = Color.Black
            End If
            FG = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Buttons are matched by caption text, so only "(F12) Salir" acts, and renaming it would
    ''' disconnect it.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption

            Case "(F12) Salir"
                Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' Index 0 drops the work-order filter and reloads at once. Index 1 only shows and focuses the
    ''' number box, and the reload waits until txtNroOT loses focus.
    ''' </summary>
    Private Sub RadioGroupOT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupOT.SelectedIndexChanged
        If RadioGroupOT.SelectedIndex = 0 Then
            txtNroOT.Visible = False
            CreateDataTable(True)
        Else
            txtNroOT.Visible = True
            txtNroOT.Focus()
        End If

    End Sub

    Private Sub txtNroOT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroOT.LostFocus
        ' Formats the typed number with MASCARA_CEROS to width 8 before reloading, so
        ' CreateDataTable builds the reference from that form. This runs on every focus loss, even
        ' when the text is unchanged.
        txtNroOT.Text = MASCARA_CEROS(txtNroOT.Text, 8)
        CreateDataTable(True)
    End Sub
End Class
