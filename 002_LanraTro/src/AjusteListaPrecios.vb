''' <summary>
''' A Windows form that raises or lowers the cost price of articles by a percentage and recomputes
''' each sale price from its stored profit margin. On load, CreateDataTableENTIDADES fills a
''' supplier lookup from the database, and the lookup's default is set to the N/A entity. When that
''' entity is selected, the adjustment applies to every flagged article; otherwise only to the
''' chosen supplier's articles. GUARDAR validates the percentage, runs APLICAR_AJUSTE and closes
''' only on success. The m_cancelar flag links CERRAR, GUARDAR and FormClosing, so the form closes
''' only through those two paths.
''' </summary>
Public Class AjusteListaPrecios

#Region "Buscadores"

    ''' <summary>
    ''' Holds the supplier rows and is bound as the lookup's data source, so refreshing it in place
    ''' updates the lookup.
    ''' </summary>
    Dim tblENTIDADES As New DataTable("ENTIDADES")

    ''' <summary>
    ''' Copies the four selected columns into an array in the same order as the columns of
    ''' tblENTIDADES, so Rows.Add can take it directly. Any table name other than "ENTIDADES"
    ''' returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ENTIDADES"
                Dim rowValues(3) As Object
                rowValues(0) = dr("ID_ENTIDAD")
                rowValues(1) = dr("ENTIDAD_COMPLETA")
                rowValues(2) = dr("CLASE_ENTIDAD")
                rowValues(3) = dr("ACTIVO_B")
                Return rowValues
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' With Refrescar False, this builds the table schema and the grid columns. It must therefore
    ''' run once that way, as Load does, before any call with True. A True call only clears the rows
    ''' and reuses the existing columns and grid setup.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
            tblENTIDADES.Columns.Add("CLASE_ENTIDAD", GetType(System.String))
            tblENTIDADES.Columns.Add("ACTIVO_B", GetType(System.Boolean))
        Else
            tblENTIDADES.Rows.Clear()
        End If

        Dim sSql As String
        sSql = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' order by ENTIDAD_COMPLETA"

        ' Both the connection and the adapter are created before the Try, so a failed Open still
        ' reaches Dispose.
        Dim Cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)

        Dim da As New SqlClient.SqlDataAdapter(sSql, Cnn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                Cnn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try

            ' If the connection did not open, the error is reported and the lookup is left unbound.
            If Cnn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    Cnn.Close()

                    Dim i As Integer
                    ' Rows are copied one at a time from the adapter's scratch table into
                    ' tblENTIDADES, which keeps the same bound table instance across refreshes.
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", ds.Tables("consulta").Rows.Item(i)))
                    Next

                    If Refrescar = False Then
                        Dim Col0 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Col0.VisibleIndex = 0
                        ' The ID column is added so it can serve as ValueMember, but it is hidden
                        ' from the dropdown.
                        Col0.Caption = "?"
                        Col0.Visible = False
                        Dim Col1 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        Col1.VisibleIndex = 1
                        Col1.Caption = "Entidad"
                        Col1.Width = 250
                        Dim Col2 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("CLASE_ENTIDAD")
                        Col2.VisibleIndex = 2
                        Col2.Caption = "Clase"
                        Col2.Width = 100
                    End If

                    With Me.GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            Cnn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            ' Clears the legacy Err object so this error is not seen again by later code that
            ' checks Err.
            Err.Clear()
        End Try

        Return tblENTIDADES
    End Function

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Reads the flagged articles and writes each one's new cost, sale price and cost date. It
    ''' returns False as soon as one update fails, or on any exception. Rows already updated before
    ''' that point are not undone here.
    ''' </summary>
    Private Function APLICAR_AJUSTE() As Boolean
        Dim CnxWin As SqlClient.SqlConnection = Nothing
        Dim Rl As SqlClient.SqlDataReader = Nothing
        Try
            Dim vPrecioCosto As Double
            Dim vPrecioVenta As Double
            Dim vMargenUtilidad As Double
            Dim vUltFechaCosto As String
            CnxWin = New SqlClient.SqlConnection(CadenaConexionSQLWindows)

            Dim Cmd As New SqlClient.SqlCommand
            Dim Fn As New KRN_FuncionesGenerales.FuncionesGenerales
            CnxWin.Open()
            ' The placeholder entity, which Load selects by default, means no supplier filter. In
            ' that case every article with SR = 'CAMBIAR' and a code other than 'N/A' is adjusted.
            If Me.GridLookUpEditEntidades.Text <> "N/A (00-00000000-0)" Then
                Cmd = New SqlClient.SqlCommand("Select ID_ARTICULO,PRECIO_COSTO,PRECIO_VENTA,MARGEN_UTILIDAD,ULT_FECHA_COSTO,ID_PROVEEDOR,SR from [VISTA ARTICULOS] where SR = 'CAMBIAR' and CODIGO <> 'N/A' and ID_PROVEEDOR=@ID_PROVEEDOR order by ID_ARTICULO", CnxWin)
                Cmd.Parameters.AddWithValue("@ID_PROVEEDOR", Me.GridLookUpEditEntidades.EditValue)
            Else
                Cmd = New SqlClient.SqlCommand("Select ID_ARTICULO,PRECIO_COSTO,PRECIO_VENTA,MARGEN_UTILIDAD,ULT_FECHA_COSTO,SR from [VISTA ARTICULOS] where SR = 'CAMBIAR' and CODIGO <> 'N/A' order by ID_ARTICULO", CnxWin)
            End If
            Rl = Cmd.ExecuteReader
            While Rl.Read
                vPrecioCosto = Rl("PRECIO_COSTO")
                vPrecioVenta = Rl("PRECIO_VENTA")
                vMargenUtilidad = Rl("MARGEN_UTILIDAD")
                ' Index 0 multiplies and the other option divides. For example, with 10%, a cost
                ' of 100 becomes 110, and dividing 110 by 1.1 returns 100. So a decrease exactly
                ' reverses an earlier increase of the same percentage, rather than taking 10% off.
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    vPrecioCosto = vPrecioCosto * (1 + (Me.txtPorcentaje.Text / 100))
                Else
                    vPrecioCosto = vPrecioCosto / (1 + (Me.txtPorcentaje.Text / 100))
                End If
                ' The sale price is always rebuilt from the new cost and the stored margin. For
                ' example, a cost of 110 with a margin of 30 gives 110 + 33 = 143. Any previous
                ' sale price is ignored.
                vPrecioVenta = vPrecioCosto + (vPrecioCosto * (vMargenUtilidad / 100))
                ' Each article gets the server's current date as its cost date, taken from
                ' DEVOLVER_FECHA_SERVER rather than the local clock.
                If Not EJECUTAR_SQL("update [ARTICULOS] set PRECIO_COSTO=" & FORMATO_IMPORTE(vPrecioCosto.ToString) & ",PRECIO_VENTA=" & FORMATO_IMPORTE(vPrecioVenta.ToString) & ",ULT_FECHA_COSTO='" & FORMATO_FECHA(Fn.DEVOLVER_FECHA_SERVER(False)) & "' WHERE ID_ARTICULO=" & Rl("ID_ARTICULO")) Then
                    Return False
                End If
                System.Threading.Thread.Sleep(5)
            End While
            CnxWin.Close()
            Fn = Nothing
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("APLICAR_AJUSTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' The reader is closed before the connection is disposed, on both the success and the
            ' failure paths.
            If Rl IsNot Nothing Then Rl.Close()
            If CnxWin IsNot Nothing Then CnxWin.Dispose()
        End Try
    End Function

#End Region

    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is refused unless CERRAR or a successful GUARDAR set the flag first, so the
    ''' title-bar close button does nothing.
    ''' </summary>
    Private Sub AjusteListaPrecios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F11 and F12 mirror the two BOTONERA buttons.
    ''' </summary>
    Private Sub AjusteListaPrecios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub AjusteListaPrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateDataTableENTIDADES(False)
        ' Preselects the N/A entity, so that by default the adjustment applies to all suppliers.
        GridLookUpEditEntidades.EditValue = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR] WHERE ENTIDAD_COMPLETA='N/A (00-00000000-0)'", "ID_ENTIDAD")

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matching is done on the button captions, so renaming a button breaks its action.
        Select Case e.Button.Caption
            Case "(F11) Aplicar Ajuste"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' OrElse keeps the zero comparison from running on non-numeric text. An empty, non-numeric
        ' or zero percentage is rejected before any database work starts.
        If Not IsNumeric(Me.txtPorcentaje.Text) OrElse Me.txtPorcentaje.Text = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar al menos un valor.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If Not APLICAR_AJUSTE() Then
            Me.Cursor = Cursors.Default
            ' On failure the form stays open, and m_cancelar is left unchanged.
            DevExpress.XtraEditors.XtraMessageBox.Show("Se produjeron errores al actualizar la lista de precios, por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.Default

        ' The flag is set only after a successful adjustment, so FormClosing lets this Close
        ' through.
        m_cancelar = True
        Me.Close()

    End Sub

End Class
