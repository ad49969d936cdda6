Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
''' <summary>
''' Clase que controla los saldos por compensacion, en la que tiene que matchear.
''' Esta es solo para la parte de compensar compobantes entre ellos o cargar anticipos.
''' </summary>
Public Class SaldosCompensacion
    ''' <summary>
    ''' Name of the in-memory table and the only table name CreateRow accepts.
    ''' </summary>
    Private Const NombreTabla As String = "CTACTE"
    ''' <summary>
    ''' Shared by every method here: filled by CreateDataTable, bound to the grid, read for both
    ''' totals and by GUARDAR; ticks made in the grid end up in its SELECCION_B column.
    ''' </summary>
    Dim tbl As DataTable = New DataTable(NombreTabla)
    'Array con los Campos de trabajo
    Dim Campos() As String = {"ID_CTACTE", "FECHA_VENCIMIENTO", "FECHA_COMPROBANTE", "REFERENCIA", "DEBE", "HABER", "SALDADO_B", "CONTROL", "ID_ENTIDAD"}
    ''' <summary>
    ''' Re-entry guard for the two tick handlers: false while TILDADO_MASIVO writes ticks, so that
    ''' tick events raised meanwhile return at once instead of cascading again.
    ''' </summary>
    Dim ControlTilde As Boolean = True

    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is blocked unless m_cancelar is set first; only CERRAR and GUARDAR set it, so the
    ''' title-bar close button does nothing and F11/F12 or the button bar are the only ways out.
    ''' </summary>
    Private Sub SaldosCompensacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' F11 and F12 run the same actions as the two BOTONERA buttons.
    ''' </summary>
    Private Sub SaldosCompensacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Order matters: tbl is built and bound before the handlers are attached and before both
    ''' totals are computed from it, so the totals start from the loaded rows with nothing ticked
    ''' (selected total 0).
    ''' </summary>
    Private Sub SaldosCompensacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNombreEntidad.Text = "Entidad: " & CompensacionComprobantes.GridLookUpEditENTIDADES.Text
        GridControlSALDOS.DataSource = CreateDataTable()
        ' CheckStateChanged fires after a tick changes and EditValueChanging before it;
        ' ControlChequeo can still veto the change, ControlSaldos only reacts to it.
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlSaldos
        AddHandler RepositoryItemCheckEditSELECCION.EditValueChanging, AddressOf ControlChequeo
        ACTUALIZAR_TOTAL_SALDO()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub

#Region "DATAS"

    ''' <summary>
    ''' Creamos una Fila de la tabla que deseemos
    ''' </summary>
    ''' <param name="Tabla">Nombre de la tabla</param>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        'Según la tabla deesada eleigo el los parámetros correctos
        Select Case Tabla
            Case NombreTabla

                ' IMPORTE takes DEBE when it is non-zero and HABER otherwise, never both; for a
                ' customer DEBE stays positive and HABER turns negative, for a supplier the
                ' reverse. Example: customer row DEBE 0, HABER 150 gives -150; supplier row DEBE
                ' 80, HABER 0 gives -80.
                Dim importe As Double
                ' CDbl throws on a DBNull DEBE (or HABER when DEBE is 0); the exception is caught
                ' in CreateDataTable's fill block, so rows after it are not loaded.
                If (CDbl(dr.Item(Campos(4))) = 0) Then
                    ' The sign follows the global EsProveedor flag, not the Cliente text that
                    ' chose the query.
                    If (USR_VariablesGlobalesProyecto.EsProveedor) Then
                        importe = CDbl(dr.Item(Campos(5)))
                    Else
                        importe = CDbl(dr.Item(Campos(5))) * -1
                    End If
                Else
                    If (USR_VariablesGlobalesProyecto.EsProveedor) Then
                        importe = CDbl(dr.Item(Campos(4))) * -1
                    Else
                        importe = CDbl(dr.Item(Campos(4)))
                    End If

                End If
                'Creamos un array para aguantar los datos
                Dim Celdas As Object() = {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), dr.Item(Campos(3)), dr.Item(Campos(4)), dr.Item(Campos(5)), dr.Item(Campos(6)), dr.Item(Campos(7)), dr.Item(Campos(8)), importe}

                'Devolvemos la fila
                Return Celdas
            ' Only NombreTabla is handled; any other name gives Nothing.
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Builds the columns of tbl, then loads the open entries of the selected entity into it and
    ''' returns that same tbl instance.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        'Columna 1
        Dim i As Integer = 0

        ' If tbl already has its columns (a second call on this form), the first Add throws on the
        ' duplicate name, the catch drops it and the existing columns are kept; rows are then
        ' appended to those already present.
        Try
            ' Columns are typed in Campos order, so Campos(0) to Campos(8) line up with positions
            ' 0 to 8 of the array CreateRow returns.
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            ' IMPORTE sits at position 9, matching the tenth value CreateRow puts in each array.
            tbl.Columns.Add("IMPORTE", GetType(Double))
            i = i + 1
            ' CreateRow supplies no value for SELECCION_B, so every loaded row starts with DBNull
            ' here; the totals and GUARDAR treat that (its ToString is empty) as not ticked.
            tbl.Columns.Add("SELECCION_B", GetType(Boolean))
        Catch
            Err.Clear()
        End Try

        Dim Sql As String
        ' The exact text Cliente loads customer prefixes, any other text loads supplier prefixes.
        ' Only rows with SALDADO_B <> 1 come back, and in SQL a NULL SALDADO_B also fails that
        ' test. ORDER BY REFERENCIA DESC fixes the row order of tbl, which GUARDAR relies on when
        ' it picks the invoice reference.
        If (CompensacionComprobantes.txtTE.Text = "Cliente") Then
            Sql = "Select ID_CTACTE,ID_ENTIDAD,FECHA_VENCIMIENTO,FECHA_COMPROBANTE,REFERENCIA,DEBE,HABER,SALDADO_B,CONTROL from [CTACTE] where SALDADO_B <> 1 AND ID_ENTIDAD=@ID_ENTIDAD and ((REFERENCIA LIKE N'RC%') OR (REFERENCIA LIKE N'FCC%') OR (REFERENCIA LIKE N'NCC%') OR (REFERENCIA LIKE N'NDC%') OR (REFERENCIA LIKE N'ANC%') OR (REFERENCIA LIKE N'MIC%') OR (REFERENCIA LIKE N'ACC%') OR (REFERENCIA LIKE N'ADC%') OR (REFERENCIA LIKE N'FCE%') OR (REFERENCIA LIKE N'NCE%') OR (REFERENCIA LIKE N'NDE%')   ) ORDER BY REFERENCIA DESC"
        Else
            Sql = "Select ID_CTACTE,ID_ENTIDAD,FECHA_VENCIMIENTO,FECHA_COMPROBANTE,REFERENCIA,DEBE,HABER,SALDADO_B,CONTROL from [CTACTE] where SALDADO_B <> 1 AND ID_ENTIDAD=@ID_ENTIDAD and ((REFERENCIA LIKE N'OP%') OR (REFERENCIA LIKE N'FCP%') OR (REFERENCIA LIKE N'NCP%') OR (REFERENCIA LIKE N'NDP%') OR (REFERENCIA LIKE N'ANP%') OR (REFERENCIA LIKE N'MIP%') OR (REFERENCIA LIKE N'ACP%') OR (REFERENCIA LIKE N'ADP%')) ORDER BY REFERENCIA DESC"
        End If


        'Creamos el objeto SqlConnection
        Dim connection As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        'Creamos el objeto SqlDataAdapter, que rellenará nuestro conjunto de filas (DataSet)
        Dim dataAdapter As New SqlDataAdapter(Sql, connection)
        ' With no entity chosen the parameter is DBNull, and ID_ENTIDAD = NULL matches no row, so
        ' the grid loads empty.
        dataAdapter.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(CompensacionComprobantes.GridLookUpEditENTIDADES.EditValue, DBNull.Value))
        'Creamos el dataset
        Dim ds As New DataSet("consulta")

        ' The outer catch only sees errors outside the two inner blocks, such as the State check
        ' or Dispose.
        Try
            'Abrimos la conexión
            Try
                ' A failed open is reported; the State check below then skips the fill, and the
                ' method returns the table with its columns and no rows.
                connection.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            'Comprobamos que se haya abierto
            If connection.State = ConnectionState.Open Then

                'Rellenamos el DataSet (si no hay resultados, devolvera 0 filas)
                Try
                    ' The connection is closed straight after Fill and the copy into tbl works on
                    ' the filled DataSet. If Fill or any CreateRow throws, rows already copied
                    ' stay in tbl and the rest are skipped.
                    dataAdapter.Fill(ds, "consulta")

                    'Cerramos la conexión
                    connection.Close()

                    'Creamos los objetos DataRow para cada fila del DataSet
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        'Añadimos una fila con los datos obtenidos de la consulta
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Reached whether or not the open or fill failed, since both inner blocks swallow
            ' their errors.
            connection.Dispose()

        Catch exError As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returned even after errors, so the caller gets the bound table, possibly with no rows.
        Return tbl
    End Function

#End Region

    ''' <summary>
    ''' Balance of every loaded row: DEBE minus HABER for a customer, HABER minus DEBE for a
    ''' supplier, chosen by EsProveedor. Example: customer rows (DEBE 100, HABER 0) and (DEBE 0,
    ''' HABER 30) give 70.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO()
        Dim suma As Double = 0
        For I As Integer = 0 To tbl.Rows.Count - 1
            If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                suma = CDbl(suma) + CDbl(tbl.Rows(I).Item("DEBE"))
                suma = CDbl(suma) - CDbl(tbl.Rows(I).Item("HABER"))
            Else
                suma = CDbl(suma) - CDbl(tbl.Rows(I).Item("DEBE"))
                suma = CDbl(suma) + CDbl(tbl.Rows(I).Item("HABER"))
            End If
        Next
        txtTotalSaldo.Text = CStr(suma)
    End Sub
    ''' <summary>
    ''' Runs after a tick has changed. It does nothing while ControlTilde is false, so ticks written
    ''' by TILDADO_MASIVO are ignored if they raise this event, and nothing when no data row has
    ''' focus.
    ''' </summary>
    Private Sub ControlSaldos(ByVal sender As Object, ByVal e As System.EventArgs)
        If ControlTilde = False Then
            Return
        End If

        ' Negative handles are not data rows, so there is no tick to post.
        If GridView6.FocusedRowHandle < 0 Then
            Return
        End If

        Dim checkEdit As CheckEdit = CType(sender, CheckEdit)
        If checkEdit.CheckState = CheckState.Checked Then
        End If
        ' The tick is posted to tbl first, so the selected total includes it.
        GridView6.PostEditor()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub
    ''' <summary>
    ''' Runs before a tick changes and decides from the focused row's REFERENCIA, and for anticipos
    ''' its CONTROL, whether the change is allowed; e.Cancel keeps the old value. An accepted change
    ''' is copied to every row whose CONTROL equals that REFERENCIA.
    ''' </summary>
    Private Sub ControlChequeo(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)
        If ControlTilde = False Then
            Return
        End If
        If GridView6.FocusedRowHandle < 0 Then
            Return
        End If

        ' The focused grid row is mapped to its DataRow, so sorting the view does not change
        ' which row is checked.
        Dim fila As DataRow = GridView6.GetDataRow(GridView6.FocusedRowHandle)
        Dim referencia As String = fila.Item("REFERENCIA").ToString
        ' Customer side: ANC rows whose CONTROL starts with FCC, ACC, FCE, NDE or NDC reach the
        ' final Else and are refused; other ANC rows and the listed document prefixes are accepted
        ' and cascaded. RC and MIC rows, though loaded by the query, always end in the Else and
        ' cannot be ticked.
        If (CompensacionComprobantes.txtTE.Text = "Cliente") Then '--COMPENSACIÓN PARA UN CLIENTE
            If (Not referencia.StartsWith("FCC") And Not referencia.StartsWith("ANC") And referencia.StartsWith("NDC") And Not referencia.StartsWith("ADC") And Not referencia.StartsWith("FCE") And Not referencia.StartsWith("NCE") And Not referencia.StartsWith("NDE") And Not referencia.StartsWith("ACC") And referencia.StartsWith("NCC")) Then
                ControlTilde = True
                e.Cancel = True
            ElseIf (referencia.StartsWith("ANC") And Not (fila.Item("CONTROL").ToString.StartsWith("FCC") Or fila.Item("CONTROL").ToString.StartsWith("ACC") Or fila.Item("CONTROL").ToString.StartsWith("FCE") Or fila.Item("CONTROL").ToString.StartsWith("NDE") Or fila.Item("CONTROL").ToString.StartsWith("NDC"))) Then
                ControlTilde = False
                ' ControlTilde is cleared around the cascade and restored after it; e.NewValue is
                ' used because the focused row's own cell is not written yet.
                TILDADO_MASIVO(CBool(e.NewValue))
                ControlTilde = True
            ElseIf (referencia.StartsWith("FCC") Or referencia.StartsWith("NCC") Or referencia.StartsWith("ADC") Or referencia.StartsWith("ACC") Or referencia.StartsWith("FCE") Or referencia.StartsWith("NCE") Or referencia.StartsWith("NDE") Or referencia.StartsWith("NDC")) Then
                ControlTilde = False
                TILDADO_MASIVO(CBool(e.NewValue))
                ControlTilde = True
            Else
                ControlTilde = True
                e.Cancel = True
            End If

        Else                                                       '--COMPENSACION PARA UN PROVEEDOR
            ' Supplier side follows the same pattern: ANP rows whose CONTROL starts with FCP, ADP
            ' or NDP are refused, and OP and MIP rows always end in the Else and cannot be ticked.
            If (Not referencia.StartsWith("FCP") And Not referencia.StartsWith("ANP") And referencia.StartsWith("NDP") And referencia.StartsWith("ADP") And referencia.StartsWith("ACP") And referencia.StartsWith("NCP")) Then
                ControlTilde = True
                e.Cancel = True
            ElseIf (referencia.StartsWith("ANP") And Not (fila.Item("CONTROL").ToString.StartsWith("FCP") Or fila.Item("CONTROL").ToString.StartsWith("ADP") Or fila.Item("CONTROL").ToString.StartsWith("NDP"))) Then
                ControlTilde = False
                TILDADO_MASIVO(CBool(e.NewValue))
                ControlTilde = True
            ElseIf (referencia.StartsWith("FCP") Or referencia.StartsWith("NCP") Or referencia.StartsWith("ADP") Or referencia.StartsWith("ACP") Or referencia.StartsWith("NDP")) Then
                ControlTilde = False
                TILDADO_MASIVO(CBool(e.NewValue))
                ControlTilde = True
            Else
                ControlTilde = True
                e.Cancel = True
            End If

        End If
        ' Recomputed before the focused cell changes, so this total includes the cascaded ticks
        ' but not the clicked row; ControlSaldos recomputes once the new value is posted. It also
        ' runs when the change was cancelled.
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub
    ''' <summary>
    ''' Writes valor into SELECCION_B of every row of tbl whose CONTROL equals the focused row's
    ''' REFERENCIA exactly; the focused row itself is written only if its own CONTROL equals its
    ''' REFERENCIA. Example: ticking a row with REFERENCIA X ticks all rows whose CONTROL is X.
    ''' </summary>
    Private Sub TILDADO_MASIVO(ByVal valor As Boolean)

        'Tenemos que hacer match entre el campo CONTROL de la tabla CTACTE con el campo CONTROL de la misma tabla para hacer match
        Dim referencia As String = GridView6.GetDataRow(GridView6.FocusedRowHandle).Item("REFERENCIA").ToString

        For I As Integer = 0 To tbl.Rows.Count - 1
            If referencia = tbl.Rows(I).Item("CONTROL").ToString Then
                GridView6.SetRowCellValue(GridView6.GetRowHandle(I), "SELECCION_B", valor)
            End If
        Next

    End Sub
#Region "FORMATO PRESENTACION GRILLA SALDOS"
    
    ''' <summary>
    ''' Customer document rows are painted Thistle and supplier ones RoyalBlue; ANC and ANP
    ''' anticipos get that colour only when their CONTROL does not start with the listed prefixes,
    ''' otherwise they are painted white like every other row.
    ''' </summary>
    Private Sub GridView6_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView6.RowStyle
        Dim grid As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        If (CompensacionComprobantes.txtTE.Text = "Cliente") Then
            ' Negative handles (non-data rows) keep their default look.
            If e.RowHandle >= 0 Then
                Dim referencia As String = grid.GetRowCellDisplayText(e.RowHandle, grid.Columns("REFERENCIA"))
                If (referencia.StartsWith("FCC") Or referencia.StartsWith("NCC") Or referencia.StartsWith("NDC") Or referencia.StartsWith("FCE") Or referencia.StartsWith("NDE") Or referencia.StartsWith("NCE") Or referencia.StartsWith("ADC") Or referencia.StartsWith("ACC") Or referencia.StartsWith("ANC")) Then
                    If (referencia.StartsWith("ANC")) Then
                        ' CONTROL is read from the DataRow of e.RowHandle, so a sorted view
                        ' paints each row by its own CONTROL.
                        Dim controlFila As String = grid.GetDataRow(e.RowHandle).Item("CONTROL").ToString
                        ' This ANC prefix list (FCC, FCE, NCE, NCC) is separate from the one
                        ' ControlChequeo checks for ANC rows, so editing either list does not
                        ' change the other.
                        If Not (controlFila.StartsWith("FCC") Or controlFila.StartsWith("FCE") Or controlFila.StartsWith("NCE") Or controlFila.StartsWith("NCC")) Then
                            e.Appearance.BackColor = Color.Thistle
                            e.Appearance.ForeColor = Color.Black
                        Else
                            e.Appearance.BackColor = ColorTranslator.FromHtml("#ffffff")
                            e.Appearance.ForeColor = Color.Black
                        End If
                    Else
                        e.Appearance.BackColor = Color.Thistle
                        e.Appearance.ForeColor = Color.Black
                    End If
                Else
                    e.Appearance.BackColor = ColorTranslator.FromHtml("#ffffff")
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        Else
            If e.RowHandle >= 0 Then
                Dim referencia As String = grid.GetRowCellDisplayText(e.RowHandle, grid.Columns("REFERENCIA"))
                If (referencia.StartsWith("FCP") Or referencia.StartsWith("NCP") Or referencia.StartsWith("NDP") Or referencia.StartsWith("ADP") Or referencia.StartsWith("ACP") Or referencia.StartsWith("ANP")) Then
                    If (referencia.StartsWith("ANP")) Then
                        Dim controlFila As String = grid.GetDataRow(e.RowHandle).Item("CONTROL").ToString
                        ' For ANP only FCP and NCP are checked here, whereas ControlChequeo checks
                        ' FCP, ADP and NDP.
                        If Not (controlFila.StartsWith("FCP") Or controlFila.StartsWith("NCP")) Then
                            e.Appearance.BackColor = Color.RoyalBlue
                            e.Appearance.ForeColor = Color.AntiqueWhite
                        Else
                            e.Appearance.BackColor = ColorTranslator.FromHtml("#ffffff")
                            e.Appearance.ForeColor = Color.Black
                        End If
                    Else
                        e.Appearance.BackColor = Color.RoyalBlue
                        e.Appearance.ForeColor = Color.AntiqueWhite
                    End If
                Else
                    e.Appearance.BackColor = ColorTranslator.FromHtml("#ffffff")
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same signed sum as ACTUALIZAR_TOTAL_SALDO but only over ticked rows; a row counts when
    ''' SELECCION_B reads True or Verdadero as text, so DBNull (empty text) and False are left out.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
        Dim suma As Double = 0
        For i As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(i).Item("SELECCION_B").ToString = "True" Or tbl.Rows(i).Item("SELECCION_B").ToString = "Verdadero" Then
                If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    suma = CDbl(suma) + CDbl(tbl.Rows(i).Item("DEBE"))
                    suma = CDbl(suma) - CDbl(tbl.Rows(i).Item("HABER"))
                Else
                    suma = CDbl(suma) - CDbl(tbl.Rows(i).Item("DEBE"))
                    suma = CDbl(suma) + CDbl(tbl.Rows(i).Item("HABER"))
                End If
            End If
        Next
        ' A negative result turns the box salmon; zero or positive gives light cyan (RGB 128, 255,
        ' 255).
        If suma < 0 Then
            txtTotalSaldoSelecionado.BackColor = Color.LightSalmon
        Else
            txtTotalSaldoSelecionado.BackColor = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        End If
        txtTotalSaldoSelecionado.Text = CStr(suma)
        ' Refresh repaints the box immediately instead of waiting for the next paint cycle.
        txtTotalSaldoSelecionado.Refresh()
    End Sub
#End Region

#Region "BOTONERA"

    ''' <summary>
    ''' Dispatch is by exact caption text, so renaming a button caption stops it from working.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim caption As String = e.Button.Caption
        Select Case caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Setting m_cancelar first lets FormClosing allow this close.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns the ticked rows of tbl into items on CompensacionComprobantes and closes. Each branch
    ''' first takes the reference of a ticked invoice, then adds one item per qualifying ticked row,
    ''' with the amount from DEVOLVER_SALDO_CTACTE, or its ANTICIPO variant, for the row's entity
    ''' and CONTROL.
    ''' </summary>
    Private Sub GUARDAR()

        'PROCESO COMPLETO POR COMPENSACION
        Dim referencia As String = ""
        If (CompensacionComprobantes.txtTE.Text = "Cliente") Then
            Dim CUENTA_2 As Double = 0
            For i As Integer = 0 To tbl.Rows.Count - 1
                ' The ToString test skips never-ticked rows (DBNull) before SELECCION_B is used as
                ' a Boolean, a conversion that fails on DBNull.
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If tbl.Rows(i).Item("SELECCION_B") Then
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            CUENTA_2 = CDbl(CUENTA_2) + CDbl(tbl.Rows(i).Item("HABER"))
                            CUENTA_2 = CDbl(CUENTA_2) - CDbl(tbl.Rows(i).Item("DEBE"))
                        Else
                            CUENTA_2 = CDbl(CUENTA_2) - CDbl(tbl.Rows(i).Item("HABER"))
                            CUENTA_2 = CDbl(CUENTA_2) + CDbl(tbl.Rows(i).Item("DEBE"))
                        End If
                    End If
                End If
            Next i

            ' Keeps the REFERENCIA of the last ticked FCC or FCE row in tbl order; with tbl sorted
            ' by REFERENCIA descending that is the lowest such reference, so ticked FCC2 and FCC1
            ' give FCC1. If none is ticked it stays empty.
            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If tbl.Rows(i).Item("SELECCION_B") Then
                        If (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCC")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCE")) Then
                            referencia = tbl.Rows(i).Item("REFERENCIA").ToString
                        End If
                    End If
                End If
            Next i
            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If ((tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCC")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NCC")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NDC")) Or
                    (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCE")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NDE")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NCE")) Or
                    (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ADC")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ACC")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ANC"))) _
                    And (tbl.Rows(i).Item("SELECCION_B")) Then
                        ' Rules in order: a CONTROL starting ANC uses the anticipo balance and
                        ' links to the picked invoice; a REFERENCIA starting ANC also links to it;
                        ' ADC and ACC rows become one Aviso Débito or Aviso Crédito item; every
                        ' other listed prefix becomes one unlinked Cobro Saldos item.
                        If tbl.Rows(i).Item("CONTROL").ToString.StartsWith("ANC") Then
                            ' CType of txtNroMOV.Text throws unless that box holds an integer.
                            CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE_ANTICIPO(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), tbl.Rows(i).Item("REFERENCIA").ToString, referencia)
                        Else
                            If tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ANC") Then
                                CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), tbl.Rows(i).Item("REFERENCIA").ToString, referencia)
                            ElseIf (Not tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("AD") And Not tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("AC")) Then
                                CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), "Cobro Saldos " & tbl.Rows(i).Item("REFERENCIA").ToString, "")
                            End If
                            If tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ADC") Then
                                CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), "Aviso Débito " & tbl.Rows(i).Item("REFERENCIA").ToString, "")
                            End If
                            If tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ACC") Then
                                CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), "Aviso Crédito " & tbl.Rows(i).Item("REFERENCIA").ToString, "")
                            End If
                        End If
                    End If
                End If
            Next i
        Else
            '--PROVEEDORES
            If (CDbl(txtTotalSaldoSelecionado.Text) = 0) Then
                ' Supplier side: a selected total of exactly 0 locks GridViewSaldos on
                ' CompensacionComprobantes against editing; the text is parsed back with CDbl, so
                ' it must still be the number ACTUALIZAR_TOTAL_SALDO_SELECCIONADO wrote.
                CompensacionComprobantes.GridViewSaldos.OptionsBehavior.Editable = False
            End If

            Dim CUENTA_2 As Double = 0
            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If tbl.Rows(i).Item("SELECCION_B") Then
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            CUENTA_2 = CDbl(CUENTA_2) + CDbl(tbl.Rows(i).Item("HABER"))
                            CUENTA_2 = CDbl(CUENTA_2) - CDbl(tbl.Rows(i).Item("DEBE"))
                        Else
                            CUENTA_2 = CDbl(CUENTA_2) - CDbl(tbl.Rows(i).Item("HABER"))
                            CUENTA_2 = CDbl(CUENTA_2) + CDbl(tbl.Rows(i).Item("DEBE"))
                        End If
                    End If
                End If
            Next i

            ' Same pick as the customer side, but for FCP only: the last ticked FCP row in tbl
            ' order.
            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If tbl.Rows(i).Item("SELECCION_B") Then
                        If tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCP") Then
                            referencia = tbl.Rows(i).Item("REFERENCIA").ToString
                        End If
                    End If
                End If
            Next i


            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("SELECCION_B").ToString <> "" Then
                    If ((tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("FCP")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NCP")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("NDP")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ADP")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ACP")) Or (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ANP"))) And (tbl.Rows(i).Item("SELECCION_B")) Then
                        ' ANP rows link to the picked FCP reference; every other ticked supplier
                        ' row becomes an unlinked Pago Saldos item. Unlike the customer side, no
                        ' row uses the anticipo balance.
                        If (tbl.Rows(i).Item("REFERENCIA").ToString.StartsWith("ANP")) Then
                            CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), tbl.Rows(i).Item("REFERENCIA").ToString, referencia)
                        Else
                            CompensacionComprobantes.AgregarItemSaldo(True, CType(CompensacionComprobantes.txtNroMOV.Text, Integer), CInt(tbl.Rows(i).Item("ID_CTACTE")), DEVOLVER_SALDO_CTACTE(tbl.Rows(i).Item("ID_ENTIDAD"), tbl.Rows(i).Item("CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor), "Pago Saldos " & tbl.Rows(i).Item("REFERENCIA").ToString, "")
                        End If
                    End If
                End If

            Next i

        End If

        ' Closes even when no row was ticked, in which case nothing has been added.
        m_cancelar = True
        Me.Close()

    End Sub
#End Region

End Class
