' Builds and fills the in-memory table behind the inventory item form from SQL Server, then either
' fills or binds the form's editors from it. For a new item it reads no real record and seeds the
' lookups with defaults; for an existing item it reads the single record for IdRegistroActual. The
' provider lookup is loaded from a view here, while brands, models and units go through
' CARGAR_COMBOBOX. Several lookups open ADD_ITEM from their second button or the keypad plus key.
' A web region shows the publication fields and keeps a MySQL REPUESTOS row keyed by GUID in step
' with the item, and the shared fields tbl, Campos, NombreTabla, IdRegistroActual and mbAddNewFlag
' tie all of these methods together.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Card
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.LookAndFeel

Partial Public Class AbmItemsInventario
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds 39 typed columns to tbl, named from Campos(0) to Campos(38) in that order, then loads
    ''' rows and sets up the editors. Later code reaches columns by Campos index, so the types here
    ''' must stay aligned with those indices.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim i As Integer = 0
        ' DataColumnCollection.Add throws when a column name already exists. The catch clears the
        ' error, so a repeat call keeps the earlier columns and still goes on to the query.
        Try
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.DateTime)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.DateTime)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.DateTime)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.DateTime)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32))
        Catch ex As Exception
            Err.Clear()
        End Try
        Dim strSql As String
        ' A new item filters on key 0 instead of a real id. This still yields the table's shape
        ' for the add path, which reads no row values.
        If mbAddNewFlag Then
            strSql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            ' The edit path reads only the current record, and the Else branch further down reads
            ' tbl.Rows(0), so it relies on this query returning a row.
            strSql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & IdRegistroActual
        End If
        Dim conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSql, conn)
        Dim ds As New DataSet("consulta")
        Dim dr As Object()

        Try
            Try
                ' A failed Open is reported. The state check below then skips loading, and tbl is
                ' returned unchanged.
                conn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True)
            End Try
            If conn.State = ConnectionState.Open Then
                Try
                    Dim j As Integer
                    ' Fill loads the result into a separate DataSet, and each row is turned into
                    ' an object array by CreateRow. Rows.Add places those values by position, so
                    ' the array order has to match the column order built above.
                    da.Fill(ds, "consulta")
                    conn.Close()
                    For j = 0 To ds.Tables("consulta").Rows.Count - 1
                        dr = CreateRow(NombreTabla, ds.Tables("consulta").Rows(j))
                        tbl.Rows.Add(dr)
                    Next

                    ' For a new item, each lookup's EditValue is set from DEVOLUCION_PRIMARIA,
                    ' called with a table, a text column, a key column and a text to match: "21"
                    ' for the tax rate and "N/A" or its provider form for the rest. The margin
                    ' comes from system parameter ARTMAR, passed through FORMATO_IMPORTE.
                    If mbAddNewFlag Then
                        GridLookUpEditTASAS_IVA.EditValue = DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
                        GridLookUpEditMARCAS.EditValue = DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True)
                        GridLookUpEditMODELOS.EditValue = DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True)
                        GridLookUpEditUM.EditValue = DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True)
                        GridLookUpEditPROVEEDORES.EditValue = DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True)
                        txtMargenUtilidad.Text = FORMATO_IMPORTE(PARAMETRO_SISTEMA("ARTMAR"))
                        GridLookUpEditCC.EditValue = DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
                    Else
                        ' Code and description are copied as plain text rather than bound, so
                        ' edits in these two editors do not flow back into tbl by binding.
                        txtCodArticulo.Text = tbl.Rows(0).Item("CODIGO").ToString

                        Dim strArticulo As String
                        ' A name starting with C-, R-, M-, O- or S- is shown without its first two
                        ' characters, so "R-Filtro" shows as "Filtro", and in that case
                        ' txtArticulo holds text only and is not bound. Any other name, including
                        ' one shorter than two characters, binds txtArticulo to Campos(3).
                        strArticulo = Strings.Left(tbl.Rows(0).Item("ARTICULO").ToString, 2)
                        Select Case strArticulo
                            Case "C-", "R-", "M-", "O-", "S-"
                                txtArticulo.Text = tbl.Rows(0).Item("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0).Item("ARTICULO").ToString) - 2)
                            Case Else
                                txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
                        End Select
                        txtDescripcion.Text = tbl.Rows(0).Item("DESCRIPCION").ToString

                        ' Bindings use Campos indices rather than literal names, so reordering
                        ' Campos changes which column each editor shows and writes. WinForms
                        ' refuses a second binding of the same property on one control, so this
                        ' branch expects to run once per form instance; a repeat lands in the
                        ' catch below.
                        GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
                        txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
                        GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
                        txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
                        txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))

                        ' BAJA_B is read as a Boolean into the checkbox instead of being bound. A
                        ' DBNull there fails the conversion and jumps to the catch, which leaves
                        ' the editors after this point unbound.
                        If tbl.Rows(0).Item("BAJA_B") Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditMARCAS.DataBindings.Add("EditValue", tbl, Campos(6))
                        GridLookUpEditMODELOS.DataBindings.Add("EditValue", tbl, Campos(7))
                        GridLookUpEditUM.DataBindings.Add("EditValue", tbl, Campos(9))
                        GridLookUpEditPROVEEDORES.DataBindings.Add("EditValue", tbl, Campos(11))
                        txtCodSegunProveedor.DataBindings.Add("EditValue", tbl, Campos(12))
                        txtUbicacionFisica.DataBindings.Add("EditValue", tbl, Campos(13))
                        txtPuntoPedido.DataBindings.Add("EditValue", tbl, Campos(17))
                        txtUltFechaCosto.DataBindings.Add("EditValue", tbl, Campos(19))
                        txtUltFechaVenta.DataBindings.Add("EditValue", tbl, Campos(20))
                        txtExistenciaMinima.DataBindings.Add("EditValue", tbl, Campos(21))
                        txtExistenciaReal.DataBindings.Add("EditValue", tbl, Campos(22))
                        txtNroSerie.DataBindings.Add("EditValue", tbl, Campos(24))

                        txtFechaPublicacion.DataBindings.Add("EditValue", tbl, Campos(27))
                        txtInfoWeb.DataBindings.Add("EditValue", tbl, Campos(28))
                        txtValorWeb.DataBindings.Add("EditValue", tbl, Campos(29))

                        If Not mbAddNewFlag Then
                            ' Changing PUBLICAR's state raises CheckedChanged, so the web-region
                            ' handler runs here, before txtGUID and the cost-centre lookups are
                            ' bound below.
                            If tbl.Rows(0).Item("PUBLICAR_B") Then
                                CheckEditPUBLICAR.CheckState = CheckState.Checked
                            Else
                                CheckEditPUBLICAR.CheckState = CheckState.Unchecked
                            End If

                            If tbl.Rows(0).Item("BAJA_B") Then
                                CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                            Else
                                CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                            End If
                        End If

                        ' GUID and the two cost-centre lookups come last, at indices 31, 37 and
                        ' 38.
                        txtGUID.DataBindings.Add("EditValue", tbl, Campos(31))
                        GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))
                        GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

                    End If
                Catch ex As Exception
                    ' Any failure from Fill through the last binding is reported once and skips
                    ' the remaining steps. tbl is still returned with whatever rows were already
                    ' added.
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True)
                End Try
            End If
            conn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True)
            Err.Clear()
        End Try

        ' Returns the shared tbl field itself, the same object the editors above are bound to.
        Return tbl
    End Function

    ''' <summary>
    ''' Quotes are stripped from the code first. Validation is then cancelled, keeping focus in the
    ''' editor, for as long as CONTROL_DUPLICADO returns False.
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "")
        e.Cancel = Not CONTROL_DUPLICADO()
    End Sub

    ''' <summary>
    ''' Brands, models and units each pass their form table field, editor, source table, key column,
    ''' display column and caption to CARGAR_COMBOBOX, along with mbAddNewFlag and Refrescar
    ''' unchanged.
    ''' </summary>
    Public Function CreateDataTableMarcas(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblMarcas, GridLookUpEditMARCAS, "MARCAS", "ID_MARCA", "MARCA", "Marcas", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableModelos(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblModelos, GridLookUpEditMODELOS, "MODELOS", "ID_MODELO", "MODELO", "Modelos", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableUnidadesMedida(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblUnidadMedida, GridLookUpEditUM, "UNIDADES MEDIDA", "ID_UM", "UM", "Unidades de Medida", mbAddNewFlag, Refrescar)
    End Function

    ''' <summary>
    ''' The provider lookup is filled directly from the view. The first call (Refrescar False) adds
    ''' two String columns and the grid columns, while a refresh only clears the rows, because
    ''' adding the same columns again would throw.
    ''' </summary>
    Public Function CreateDataTablePROVEEDORES(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblProveedores.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblProveedores.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
        Else
            tblProveedores.Rows.Clear()
        End If
        Dim strSql As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR]"
        Dim conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSql, conn)
        Dim ds As New DataSet("consulta")
        Dim dr As Object()
        Try
            Try
                conn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True)
            End Try
            If conn.State = ConnectionState.Open Then
                Try
                    Dim i As Integer
                    da.Fill(ds, "consulta")
                    conn.Close()
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' CreateRow receives "PROVEEDORES" rather than the view name, and its
                        ' array must hold ID_ENTIDAD then ENTIDAD_COMPLETA to match the two
                        ' columns added above.
                        dr = CreateRow("PROVEEDORES", ds.Tables("consulta").Rows(i))
                        tblProveedores.Rows.Add(dr)
                    Next
                    If Not Refrescar Then
                        ' Grid columns are created only on the first load, with the key column
                        ' hidden and the name column captioned "Proveedor".
                        Dim colDescripcion As GridColumn = GridLookUpEditPROVEEDORES.Properties.View.Columns.AddField("ID_ENTIDAD")
                        colDescripcion.VisibleIndex = 0
                        colDescripcion.Caption = "?"
                        colDescripcion.Visible = False
                        Dim colArticulo1 As GridColumn = GridLookUpEditPROVEEDORES.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        colArticulo1.VisibleIndex = 1
                        colArticulo1.Caption = "Proveedor"
                    End If

                    ' The data source and members are reassigned on every call. ValueMember
                    ' ID_ENTIDAD is what EditValue holds, which is the key stored through the
                    ' Campos(11) binding. DisplayMember ends as ENTIDAD_COMPLETA, the last value
                    ' assigned.
                    With GridLookUpEditPROVEEDORES.Properties
                        .DataSource = tblProveedores
                        .DisplayMember = "Proveedor"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True)
                End Try
            End If
            conn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Err.Description, True)
            Err.Clear()
        End Try

        Return tblProveedores
    End Function

    ''' <summary>
    ''' Button index 1 calls ADD_ITEM with this lookup's table name, and index 0 does nothing in
    ''' this handler. The models, units, providers and CCC lookups below follow the same pattern.
    ''' </summary>
    Private Sub GridLookUpEditMARCAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMARCAS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1 : ADD_ITEM("MARCAS")
        End Select
    End Sub

    ''' <summary>
    ''' Keys.Add is the numeric keypad plus key, which gives a keyboard route to the same ADD_ITEM
    ''' call as the button.
    ''' </summary>
    Private Sub GridLookUpEditMARCAS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditMARCAS.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("MARCAS")
    End Sub

    Private Sub GridLookUpEditMODELOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMODELOS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1 : ADD_ITEM("MODELOS")
        End Select
    End Sub

    Private Sub GridLookUpEditMODELOS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditMODELOS.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("MODELOS")
    End Sub

    Private Sub GridLookUpEditUM_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditUM.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1 : ADD_ITEM("UNIDADES MEDIDA")
        End Select
    End Sub

    Private Sub GridLookUpEditUM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditUM.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("UNIDADES MEDIDA")
    End Sub

    Private Sub GridLookUpEditPROVEEDORES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPROVEEDORES.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1 : ADD_ITEM("PROVEEDORES")
        End Select
    End Sub

    Private Sub GridLookUpEditPROVEEDORES_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPROVEEDORES.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("PROVEEDORES")
    End Sub

    ''' <summary>
    ''' The current record id is handed over through the shared IdRepuestoBusqueda before the modal
    ''' movements form opens. Disposing the default instance afterwards makes the next My.Forms
    ''' access create a fresh form.
    ''' </summary>
    Private Sub btnVerMovimientos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerMovimientos.Click
        IdRepuestoBusqueda = IdRegistroActual
        My.Forms.VistaMovimientos.ShowDialog()
        My.Forms.VistaMovimientos.Dispose()
    End Sub

#Region "WEB"

    ''' <summary>
    ''' Shows or hides the web fields. When checked, an empty web text takes the item name.
    ''' </summary>
    Private Sub CheckEditPUBLICAR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditPUBLICAR.CheckedChanged
        If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
            lblFechaPublicacion.Visible = True
            txtFechaPublicacion.Visible = True
            lblInfoWeb.Visible = True
            lblValorWeb.Visible = True
            txtInfoWeb.Visible = True
            txtValorWeb.Visible = True
            If txtInfoWeb.Text = "" Then txtInfoWeb.Text = txtArticulo.Text
            ' A new item gets its publication date from DEVOLVER_FECHA_SERVER(False), its web
            ' value copied from the sale price, and a freshly generated GUID.
            If mbAddNewFlag Then
                Dim obj As New KRN_FuncionesGenerales.FuncionesGenerales
                txtFechaPublicacion.Text = obj.DEVOLVER_FECHA_SERVER(False)
                obj = Nothing
                txtValorWeb.Text = txtPVenta.Text
                txtGUID.Text = Guid.NewGuid.ToString
                txtInfoWeb.SelectAll()
            Else
                ' An existing item whose publication date text equals the value compared here gets
                ' a server date and a new GUID. Any other existing item takes its GUID back from
                ' tbl's first row.
                If txtFechaPublicacion.Text = "01/01/1900" Then
                    Dim obj As New KRN_FuncionesGenerales.FuncionesGenerales
                    txtFechaPublicacion.Text = obj.DEVOLVER_FECHA_SERVER(False)
                    txtGUID.Text = Guid.NewGuid.ToString
                    obj = Nothing
                Else
                    txtGUID.Text = tbl.Rows(0).Item("GUID").ToString
                End If
            End If
        Else
            ' Unchecking only hides the web fields and keeps their values. CONTROL_PUBLICACION
            ' later reads the unchecked state and deletes the web row.
            lblFechaPublicacion.Visible = False
            txtFechaPublicacion.Visible = False
            lblInfoWeb.Visible = False
            lblValorWeb.Visible = False
            txtInfoWeb.Visible = False
            txtValorWeb.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Doubles backslashes first and then single quotes for use inside a quoted MySQL literal, so
    ''' O'Bri\n becomes O''Bri\\n.
    ''' </summary>
    Private Function TEXTO_SQL(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Connects and immediately disconnects to test that the site is reachable. A failure disables
    ''' GroupControlWEB, and nothing here re-enables it, so later calls exit at the Enabled check
    ''' even when a later connection would succeed.
    ''' </summary>
    Private Sub CONTROL_PUBLICACION()
        If Not CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) Then
            GroupControlWEB.Enabled = False
        Else
            DESCONECTAR_MYSQL_LANRATRO()
        End If
        If Not GroupControlWEB.Enabled Then Exit Sub
        If CheckEditPUBLICAR.Checked Then
            ' The GUID decides the action: a count below 1 inserts the item through
            ' SUBIR_REPUESTO, with an empty string as the sixth argument. Otherwise the existing
            ' row's name and web value are updated, with the value from FORMATO_IMPORTE placed
            ' unquoted in the statement.
            If CANTIDAD_REGISTROS_MYSQL_LANRATRO("Select count(*) from REPUESTOS where GUID='" & TEXTO_SQL(txtGUID.Text) & "'") < 1 Then
                If SUBIR_REPUESTO(txtArticulo.Text, txtCodArticulo.Text, IdRegistroActual, txtInfoWeb.Text, txtValorWeb.Text, "", txtGUID.Text) Then
                    XtraMessageBox.Show("Se publicó el artículo correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    XtraMessageBox.Show("Hubo un error con el sitio web al intentar publicar el artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                If MODIFICAR_DATOS_LANRATRO("update REPUESTOS set REPUESTO='" & TEXTO_SQL(txtArticulo.Text) & "', VALOR_WEB=" & FORMATO_IMPORTE(txtValorWeb.Text) & " where GUID='" & TEXTO_SQL(txtGUID.Text) & "'") Then

                Else
                    XtraMessageBox.Show("Hubo un error con el sitio web al intentar desvincular el artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ' When not published, the row with this GUID is deleted whether or not one exists, and
            ' a message appears only when MODIFICAR_DATOS_LANRATRO returns False.
            If Not MODIFICAR_DATOS_LANRATRO("delete from REPUESTOS where GUID='" & TEXTO_SQL(txtGUID.Text) & "'") Then
                XtraMessageBox.Show("Hubo un error con el sitio web al intentar desvincular el artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

#End Region

    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1 : ADD_ITEM("CCC")
        End Select
    End Sub

    Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("CCC")
    End Sub

    ''' <summary>
    ''' Each change to the cost price recomputes the suggested price through
    ''' CALCULAR_PRECIO_SUGERIDO.
    ''' </summary>
    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

End Class
