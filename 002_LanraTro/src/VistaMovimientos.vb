' Shows the stock movement history of the article held in the shared IdRepuestoBusqueda in a
' DevExpress grid, and opens the source document of a movement on double-click. CreateDataTable
' reads the rows from [VISTA MOV ARTICULOS] and sends each one through CreateRow, which splits the
' quantity into entry and exit amounts. The form builds the table's columns once on Load, and
' later refreshes only rebuild its rows. The window can close only through CERRAR, which the F12
' key and the exit button both call.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Public Class VistaMovimientos

    ' Constantes y atributos analizador
    Private Const NombreTabla As String = "KARDEX"
    ''' <summary>
    ''' This one table stays bound to the grid for the form's lifetime, so refreshes change its
    ''' rows, not the object.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' The order must match both the SELECT column list and the first ten table columns, because
    ''' CreateRow reads TIPO at index 8 and CANTIDAD at index 9.
    ''' </summary>
    Private Campos() As String = {  "ID_KARDEX", _
                                    "FECHA", _
                                    "REFERENCIA", _
                                    "ENTIDAD", _
                                    "DEPOSITO_COMPLETO", _
                                    "PRECIO", _
                                    "COSTO", _
                                    "COMENTARIO", _
                                    "TIPO", _
                                    "CANTIDAD"}

    ' Manejo del cierre
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is cancelled unless CERRAR has set m_cancelar first, so the close box alone
    ''' never closes the window.
    ''' </summary>
    Private Sub VistaMovimientos_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not (m_cancelar) Then
            e.Cancel = True
        End If
    End Sub
    Private Sub VistaMovimientos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
                Exit Sub
        End Select
    End Sub
    Private Sub VistaMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The first load passes False so the column schema is created; every later call must pass
        ' True.
        GridControlARTICULOS.DataSource = CreateDataTable(False)

        Me.Text = "Vista de Movimientos de: " + (DEVOLUCION_DETALLE_ARTICULO_SIMPLE(IdRepuestoBusqueda))

        GridViewARTICULOS.Focus()

        GridViewARTICULOS.MoveLast()

    End Sub
    ''' <summary>
    ''' Builds the positional value array for a row. The thirteen values fill the first thirteen
    ''' table columns, so the signed Monto lands in EXISTENCIA, and ORIGEN and DESTINO stay empty.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim CantidadE As Double
                Dim CantidadS As Double
                Dim Monto As Double
                If dr.Item(Campos(8)) = "I" Then
                    CantidadE = dr.Item(Campos(9))
                    CantidadS = 0
                    Monto = CantidadE
                Else
                    CantidadE = 0
                    CantidadS = dr.Item(Campos(9))
                    Monto = CantidadS * -1
                End If

                '  Creamos una instancia de la fila a insertar
                Return New Object() { _
                  dr.Item(Campos(0)), _
                  dr.Item(Campos(1)), _
                  dr.Item(Campos(2)), _
                  dr.Item(Campos(3)), _
                  dr.Item(Campos(4)), _
                  dr.Item(Campos(5)), _
                  dr.Item(Campos(6)), _
                  dr.Item(Campos(7)), _
                  dr.Item(Campos(8)), _
                  dr.Item(Campos(9)), _
                  CantidadE, _
                  CantidadS, _
                  Monto _
                  }
        End Select
        ' Any table name other than NombreTabla yields Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' With Refrescar False, the method adds the columns. Calling it that way a second time would
    ''' try to add columns whose names already exist. With True, it only clears the rows and queries
    ''' again.
    ''' </summary>
    Public Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        Dim contador As Integer = 0


        If Refrescar = False Then

            '  Establece las columnas de la tabla
            tbl.Columns.Add(Campos(contador), GetType(Integer))
            contador = contador + 1

            tbl.Columns.Add(Campos(contador), GetType(Date))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(Double))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(Double))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(Double))

            ' These columns exist only in the grid table. CreateRow fills ENTRADA, SALIDA and
            ' EXISTENCIA, and nothing here writes ORIGEN or DESTINO.
            tbl.Columns.Add("ENTRADA", GetType(Double))
            tbl.Columns.Add("SALIDA", GetType(Double))
            tbl.Columns.Add("EXISTENCIA", GetType(String))
            tbl.Columns.Add("ORIGEN", GetType(String))
            tbl.Columns.Add("DESTINO", GetType(String))
        Else
            ' Clearing the rows keeps the schema and the grid binding, so the grid just shows the
            ' reloaded rows.
            tbl.Rows.Clear()
        End If


        Dim scriptCargaKARDEX As String = "SELECT " & _
        "ID_KARDEX,FECHA,REFERENCIA,ENTIDAD,DEPOSITO_COMPLETO,PRECIO,COSTO,COMENTARIO,TIPO,CANTIDAD " & _
        "FROM [VISTA MOV ARTICULOS] where ID_ARTICULO=@ID_ARTICULO"

        Dim MicrosoftConnection As New SqlConnection(CadenaConexionSQLWindows) 'Crea Objeto de Conexion Sql Server

        Dim MicrosoftDataSetCommand As New SqlDataAdapter(scriptCargaKARDEX, MicrosoftConnection) 'Objeto comando
        ' The article id goes in as a parameter, so the query text is the same for every article.
        MicrosoftDataSetCommand.SelectCommand.Parameters.AddWithValue("@ID_ARTICULO", IdRepuestoBusqueda)

        Dim MicrosoftDataSet As New DataSet("consulta") 'Conjunto de Datos Devueltos

        Try

            ' If opening fails, the error is reported, the fill is skipped, and an empty table is
            ' returned.
            Try
                MicrosoftConnection.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed above, the state is not Open, so the fill is skipped and tbl is
            ' returned with no rows.
            If MicrosoftConnection.State = ConnectionState.Open Then

                Try

                    MicrosoftDataSetCommand.Fill(MicrosoftDataSet, "consulta")

                    ' The connection is closed right after the fill, because the rows are copied
                    ' into tbl from the in-memory DataSet.
                    MicrosoftConnection.Close()

                    ' If a row fails inside this loop, the rows already added stay in tbl and the
                    ' rest are dropped once the error is reported.
                    For FilaTabla As Int32 = 0 To MicrosoftDataSet.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, MicrosoftDataSet.Tables("consulta").Rows(FilaTabla)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            MicrosoftConnection.Dispose()

        Catch
            ' This outer handler reports the error through the Err object and then clears it.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl

    End Function


    Private Sub VistaMovimientos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        GridViewARTICULOS.ShowFindPanel()

        GridViewARTICULOS.OptionsFind.ShowCloseButton = False
        GridViewARTICULOS.OptionsFind.AlwaysVisible = True
        ' Load's MoveLast has focused the last row, so this scrolls the grid to put that row at
        ' the top.
        Me.GridViewARTICULOS.TopRowIndex = Me.GridViewARTICULOS.FocusedRowHandle
    End Sub

    Private Sub GridViewARTICULOS_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GridViewARTICULOS.ColumnFilterChanged

        ' Every column filter change reloads all movements from the database into the same table.
        CreateDataTable(True)

    End Sub
    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' This reloads the rows the same way, with the existing columns kept.
        CreateDataTable(True)
    End Sub
    Private Sub GridViewARTICULOS_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewARTICULOS.FocusedRowChanged

        If GridViewARTICULOS.FocusedRowHandle < 0 Then Exit Sub


    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing would cancel this close.
        m_cancelar = True
        Me.Close()
        Exit Sub
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' The exit button is matched by its caption text, so changing the caption would stop
            ' this from working.
            Case "(F12) Salir" : CERRAR() : Exit Sub
        End Select
    End Sub

    Private Sub GridControlARTICULOS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlARTICULOS.DoubleClick

        ' The hit test uses the mouse position, so a double-click outside a data row, or on a
        ' group row, does nothing.
        Dim hi As GridHitInfo = GridViewARTICULOS.CalcHitInfo(GridControlARTICULOS.PointToClient(MousePosition))
        If hi.RowHandle < 0 Then Exit Sub
        If GridViewARTICULOS.IsGroupRow(GridViewARTICULOS.FocusedRowHandle) Then Exit Sub

        If GridViewARTICULOS.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        Dim mvarReferencia As String = CType(GridViewARTICULOS.GetRowCellValue(GridViewARTICULOS.FocusedRowHandle, "REFERENCIA"), String)

        mbModoConsulta = False


        ' A three-letter reference prefix picks the document kind. FC, NC or ND with a final P, E
        ' or C marks a commercial document, and the ElseIf below handles stock documents.
        If mvarReferencia.StartsWith("FCP") Or mvarReferencia.StartsWith("NCP") Or mvarReferencia.StartsWith("NDP") Or _
            mvarReferencia.StartsWith("FCE") Or mvarReferencia.StartsWith("NCE") Or mvarReferencia.StartsWith("NDE") Or _
            mvarReferencia.StartsWith("FCC") Or mvarReferencia.StartsWith("NCC") Or mvarReferencia.StartsWith("NDC") Then

            ModoAddSimple = False

            If mvarReferencia.StartsWith("FCP") Or mvarReferencia.StartsWith("NDP") Or mvarReferencia.StartsWith("NCP") Then

                EsProveedor = True
                ' Single quotes in the entity name are doubled so that the value stays inside the
                ' SQL string literal.
                g_IDENTIDAD = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD from [ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor' AND ENTIDAD='" & GridViewARTICULOS.GetRowCellDisplayText(GridViewARTICULOS.FocusedRowHandle, "ENTIDAD").Replace("'", "''") & "'", "ID_ENTIDAD")

            End If

            If mvarReferencia.StartsWith("FCC") Or mvarReferencia.StartsWith("NDC") Or mvarReferencia.StartsWith("NCC") Or mvarReferencia.StartsWith("FCE") Or mvarReferencia.StartsWith("NDE") Or mvarReferencia.StartsWith("NCE") Then

                EsProveedor = False
                g_IDENTIDAD = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD from [ENTIDADES] WHERE TIPO_ENTIDAD='Cliente' AND ENTIDAD='" & GridViewARTICULOS.GetRowCellDisplayText(GridViewARTICULOS.FocusedRowHandle, "ENTIDAD").Replace("'", "''") & "'", "ID_ENTIDAD")

            End If

            ' The current article id is saved here, and both shared ids are reset after the dialog
            ' closes.
            Dim mvarIdRepuestoActual As String = IdRepuestoBusqueda
            Dim MODO_CONTROL_STOCK As String

            ' The document id comes from the entity name and the reference together.
            IdRegistroActual = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ID_ENTIDAD,REFERENCIA,ENTIDAD from [VISTA CP] where ENTIDAD='" & GridViewARTICULOS.GetRowCellDisplayText(GridViewARTICULOS.FocusedRowHandle, "ENTIDAD").Replace("'", "''") & "' and REFERENCIA='" & mvarReferencia.Replace("'", "''") & "'", "ID_CP")

            ' CONCEPTO_B is upper-cased, so only a case-insensitive "FALSE" or "FALSO" opens the
            ' item dialog. For any other value the double-click opens nothing, though the shared
            ' ids are still set.
            MODO_CONTROL_STOCK = DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", IdRegistroActual, False).ToUpper

            If MODO_CONTROL_STOCK = "FALSE" Or MODO_CONTROL_STOCK = "FALSO" Then
                mbViaOT = False
                ModoAddSimple = False

                ComprobantesItem.ShowDialog()
                ComprobantesItem.Dispose()

            End If

            ' IdRegistroActual is set to the article id, not the document id.
            IdRepuestoBusqueda = mvarIdRepuestoActual : IdRegistroActual = IdRepuestoBusqueda

        ElseIf mvarReferencia.StartsWith("CIN") Or mvarReferencia.StartsWith("SAL") Or _
            mvarReferencia.StartsWith("ENT") Or mvarReferencia.StartsWith("TRA") Or mvarReferencia.StartsWith("AJU") Then

            Dim mvarIdRepuestoActual As String = IdRepuestoBusqueda

            ' For stock documents the reference alone finds the ID_CS record.
            IdRegistroActual = DEVOLUCION_PRIMARIA_SQL("Select ID_CS,REFERENCIA from [CS] where REFERENCIA='" & mvarReferencia.Replace("'", "''") & "'", "ID_CS")

            ' The record is locked before the dialog opens and unlocked after it closes.
            ' mbModoConsulta is True only in this branch.
            INGRESAR_BLOQUEO("Movimientos", IdRegistroActual)
            mbModoConsulta = True
            ' The first letter of the reference gives the kind, so "SAL..." gives "S"; an adjustment, "AJU...", is "J".
            TipoMovimiento = If(mvarReferencia.StartsWith("AJU"), "J", Mid(mvarReferencia, 1, 1))
            ModoAddSimple = False
            ComprobantesStock.ShowDialog()
            ComprobantesStock.Dispose()
            ' The unlock runs only after ShowDialog returns, so the lock lasts as long as the
            ' dialog is open.
            BORRAR_BLOQUEO("Movimientos", IdRegistroActual)

            IdRepuestoBusqueda = mvarIdRepuestoActual : IdRegistroActual = IdRepuestoBusqueda

        End If

        Exit Sub


    End Sub
    
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Index 0 removes the grouping, and index 1 groups the rows by deposit as the first
        ' grouping level.
        Select Case RadioGroup2.SelectedIndex
            Case 0
                Me.GridViewARTICULOS.Columns("DEPOSITO_COMPLETO").GroupIndex = -1
            Case 1 : GridViewARTICULOS.Columns("DEPOSITO_COMPLETO").GroupIndex = 0
        End Select
    End Sub
End Class
