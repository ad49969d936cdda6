' Builds the article edit form's data: CreateDataTable defines the typed columns of tbl from
' Campos, reads one article (or the ID 0 row in add mode), copies it into tbl and binds each
' editor to a column. In add mode several editors get defaults instead of bindings. The wrapper
' functions fill each lookup editor through CARGAR_COMBOBOX, and CreateDataTablePROVEEDORES fills
' the supplier lookup from a view. Every lookup function takes Refrescar: False on the first load
' builds structure, True only reloads rows. The mbAddNewFlag and IdRegistroActual values must be
' set before CreateDataTable runs, since they decide both the query and which editors are bound.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository

Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False

    '*************************************
    'CARGAR DATOS EN EL FORMULARIO
    '*************************************

    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Tables behind the lookup editors; the wrappers below pass each one to CARGAR_COMBOBOX as the
    ''' table to fill, while tblProveedores is filled directly by CreateDataTablePROVEEDORES.
    ''' </summary>
    Private tblRubros As New DataTable("RUBROS")
    Private tblSR As New DataTable("SUBRUBROS")
    Private tblMarcas As New DataTable("MARCAS")
    Private tblModelos As New DataTable("MODELOS")
    Private tblMonedas As New DataTable("MONEDAS")
    Private tblUnidadMedida As New DataTable("UNIDADES MEDIDA")
    Private tblTasasIva As New DataTable("TASAS IVA")
    Private tblProveedores As New DataTable("PROVEEDORES")
    Private tblLP As New DataTable("LISTA PRECIOS")
    Private tblUT As New DataTable("UNIDADES TIEMPO")
    Private tblCC As New DataTable("CENTRO COSTO")
    Private tblCCC As New DataTable("CCC")

    ''' <summary>
    ''' Column names of tbl, in order. CreateDataTable gives each position its type and the bindings
    ''' refer to positions by number (Campos(3) is ARTICULO, Campos(33) is ID_UT), so inserting or
    ''' moving a name shifts both the types and the bound fields.
    ''' </summary>
    Private Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", _
                                  "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", _
                                  "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", _
                                  "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", _
                                  "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", "COSTO_REPOSICION", _
                                  "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}

    Dim Cambios As Boolean = True
    Private ModificaImportes As Boolean = True
    Private m_cancelar As Boolean = False

    Public Sub New()

        MyBase.New()

        'Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Lets the DevExpress skin paint the form's title bar and borders as well as its controls.
        DevExpress.Skins.SkinManager.EnableFormSkins()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Returns tbl holding the article being edited, after binding the form's editors to it. If
    ''' reading fails, the error goes to PROCESAR_ERROR and tbl is still returned with whatever it
    ''' holds.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim i As Integer = 0
        Try

            ' Create new DataColumn, set DataType, 
            ' ColumnName and add to DataTable.    

            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            ' Positions 14 to 18 (costs, sale price, margin, reorder point, rotation index) are
            ' Double, which is what the bound amount editors read and write.
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            ' Positions 30, 32, 35 and 36 are the Boolean flags PUBLICAR_B, PROPIO_B, BAJA_B and
            ' KARDEX_B, which feed checkboxes by direct assignment instead of bindings.
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))

        Catch
            ' If the columns already exist, the first Add throws a duplicate name error; clearing
            ' it here lets the read below still run with the columns already in place.
            Err.Clear()
        End Try

        '*********************************************************
        ' INICIO LECTURA SQL
        '********************************************************* 

        Dim sSQL As String

        If mbAddNewFlag = True Then
            ' In add mode the query asks for ID_ARTICULO 0 rather than a real record, so no @ID
            ' parameter is added below.
            sSQL = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            sSQL = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=@ID"
        End If

        Dim dbCon As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim dataAdapter As New SqlDataAdapter(sSQL, dbCon)
        If mbAddNewFlag = False Then
            ' The record ID comes from the global IdRegistroActual as a parameter, not by joining
            ' text into the query.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@ID", USR_VariablesGlobalesProyecto.IdRegistroActual)
        End If
        Dim dataSet As New DataSet("consulta")

        Try
            Try
                ' A failed open is reported through PROCESAR_ERROR. The state check below then skips
                ' the read and all bindings, and the function returns tbl with its columns and no
                ' rows.
                dbCon.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If dbCon.State = ConnectionState.Open Then

                Try
                    dataAdapter.Fill(dataSet, "consulta")
                    Dim x As Integer
                    ' The connection is closed as soon as Fill has copied the rows into the
                    ' DataSet; the loop and bindings below work only on memory.
                    dbCon.Close()

                    For x = 0 To dataSet.Tables("consulta").Rows.Count - 1
                        ' Each fetched row goes through CreateRow with the ARTICULOS key before it
                        ' joins tbl, so tbl keeps the column types defined above.
                        tbl.Rows.Add(CreateRow("ARTICULOS", dataSet.Tables("consulta").Rows(x)))
                    Next

                    ' Simple bindings to a DataTable follow its current row, which is the first
                    ' one after loading.
                    txtFechaAlta.DataBindings.Add(New Binding("EditValue", tbl, Campos(1)))
                    txtCodArticulo.DataBindings.Add(New Binding("EditValue", tbl, Campos(2)))
                    If mbAddNewFlag = True Then
                        txtArticulo.DataBindings.Add(New Binding("EditValue", tbl, Campos(3)))

                        ' Add mode fills defaults through DEVOLUCION_PRIMARIA for currency,
                        ' category, VAT rate, subcategory, time unit and both cost centres.
                        ' Currency, category, VAT rate and time unit stay unbound in add mode,
                        ' while subcategory and the cost centres are bound later at their Campos
                        ' positions.
                        GridLookUpEditMONEDAS.Text = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
                        GridLookUpEditRUBROS.Text = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE\OT", True)
                        GridLookUpEditTASAS_IVA.Text = USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditSR.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True)
                        GridLookUpEditUT.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True)
                        txtFechaPublicacion.Text = "01/01/1900"

                        Me.CheckBoxKARDEX.CheckState = CheckState.Unchecked
                        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)

                    Else

                        'SI LA PRIMERA LETRA ES UNA  C , R, M u O no solo no debe poder cambiar la letra sino que debe ser oculta.
                        Dim primerasletras As String = tbl.Rows(0).Item("ARTICULO").ToString.PadRight(2).Substring(0, 2)
                        ' A value shorter than two characters is padded before the prefix is taken,
                        ' so it falls into Case Else and is bound as is.
                        Select Case primerasletras
                            Case "C-", "R-", "M-", "O-", "S-"
                                ' With a listed prefix the name shown is the text after the two
                                ' characters, set directly and not bound: "R-Filtro" shows
                                ' "Filtro" and the row keeps "R-Filtro". Any other value, such as
                                ' "Tornillo" with prefix "To", is bound through the Case Else.
                                Me.txtArticulo.Text = tbl.Rows(0).Item("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0).Item("ARTICULO").ToString) - 2)
                            Case Else 'este dice si los dos primeros digitos son distintos de los de arriba agarro el de la bd
                                txtArticulo.DataBindings.Add(New Binding("EditValue", tbl, Campos(3)))
                        End Select

                        ' These four lookups are bound only when editing; in add mode they hold
                        ' the defaults set above.
                        GridLookUpEditMONEDAS.DataBindings.Add(New Binding("EditValue", tbl, Campos(8)))
                        GridLookUpEditRUBROS.DataBindings.Add(New Binding("EditValue", tbl, Campos(5)))
                        GridLookUpEditTASAS_IVA.DataBindings.Add(New Binding("EditValue", tbl, Campos(10)))
                        GridLookUpEditUT.DataBindings.Add(New Binding("EditValue", tbl, Campos(33)))

                        ' KARDEX_B is copied to the checkbox once and not bound, so later checkbox
                        ' changes do not reach tbl through binding.
                        If tbl.Rows(0).Item("KARDEX_B") Then
                            Me.CheckBoxKARDEX.CheckState = CheckState.Checked
                        Else
                            Me.CheckBoxKARDEX.CheckState = CheckState.Unchecked
                        End If

                    End If

                    ' From here on, bindings apply in both modes.
                    txtDescripcion.DataBindings.Add(New Binding("EditValue", tbl, Campos(4)))

                    GridLookUpEditMARCAS.DataBindings.Add(New Binding("EditValue", tbl, Campos(6)))
                    GridLookUpEditMODELOS.DataBindings.Add(New Binding("EditValue", tbl, Campos(7)))
                    GridLookUpEditUM.DataBindings.Add(New Binding("EditValue", tbl, Campos(9)))
                    GridLookUpEditPROVEEDORES.DataBindings.Add(New Binding("EditValue", tbl, Campos(11)))

                    txtCodSegunProveedor.DataBindings.Add(New Binding("EditValue", tbl, Campos(12)))
                    txtUbicacionFisica.DataBindings.Add(New Binding("EditValue", tbl, Campos(13)))
                    txtPrecioCosto.DataBindings.Add(New Binding("EditValue", tbl, Campos(14)))
                    txtPrecioVenta.DataBindings.Add(New Binding("EditValue", tbl, Campos(15)))
                    If mbAddNewFlag = True Then
                        ' A new article starts with the system parameter ARTMAR, formatted by
                        ' FORMATO_IMPORTE, as its margin; an existing one binds to
                        ' MARGEN_UTILIDAD.
                        txtMargenUtilidad.Text = FORMATO_IMPORTE(USR_SQL.PARAMETRO_SISTEMA("ARTMAR"))
                    Else
                        txtMargenUtilidad.DataBindings.Add(New Binding("EditValue", tbl, Campos(16)))
                    End If
                    txtPuntoPedido.DataBindings.Add(New Binding("EditValue", tbl, Campos(17)))
                    txtIndiceRotacion.DataBindings.Add(New Binding("EditValue", tbl, Campos(18)))
                    txtUltFechaCosto.DataBindings.Add(New Binding("EditValue", tbl, Campos(19)))
                    txtUltFechaVenta.DataBindings.Add(New Binding("EditValue", tbl, Campos(20)))
                    txtExistenciaMinima.DataBindings.Add(New Binding("EditValue", tbl, Campos(21)))
                    txtExistenciaReal.DataBindings.Add(New Binding("EditValue", tbl, Campos(22)))
                    txtExistenciaDisponible.DataBindings.Add(New Binding("EditValue", tbl, Campos(23)))


                    txtNroSerie.DataBindings.Add(New Binding("EditValue", tbl, Campos(24)))
                    GridLookUpEditSR.DataBindings.Add(New Binding("EditValue", tbl, Campos(25)))
                    txtPrecioCostoReposicion.DataBindings.Add(New Binding("EditValue", tbl, Campos(26)))
                    txtFechaPublicacion.DataBindings.Add(New Binding("EditValue", tbl, Campos(27)))
                    txtInfoWeb.DataBindings.Add(New Binding("EditValue", tbl, Campos(28)))
                    txtValorWeb.DataBindings.Add(New Binding("EditValue", tbl, Campos(29)))

                    ' The three flags are copied from the row only when editing and, like
                    ' KARDEX_B, are not bound; in add mode the checkboxes keep their designer
                    ' state.
                    If mbAddNewFlag = False Then
                        If tbl.Rows(0).Item("PUBLICAR_B") Then
                            CheckEditPUBLICAR.CheckState = CheckState.Checked
                        Else
                            CheckEditPUBLICAR.CheckState = CheckState.Unchecked
                        End If
                        If tbl.Rows(0).Item("PROPIO_B") Then
                            CheckEditPropio.CheckState = CheckState.Checked
                        Else
                            CheckEditPropio.CheckState = CheckState.Unchecked
                        End If
                        If tbl.Rows(0).Item("BAJA_B") Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If
                    End If

                    ' GUID, UNIDADES and the two cost centre IDs bind at positions 31, 34, 37 and
                    ' 38, skipping the Boolean flags at 32, 35 and 36.
                    txtGUID.DataBindings.Add(New Binding("EditValue", tbl, Campos(31)))
                    txtCantUnidades.DataBindings.Add(New Binding("EditValue", tbl, Campos(34)))
                    GridLookUpEditCC.DataBindings.Add(New Binding("EditValue", tbl, Campos(37)))
                    GridLookUpEditCCC.DataBindings.Add(New Binding("EditValue", tbl, Campos(38)))

                Catch ex As Exception
                    ' Any failure while filling or binding stops the remaining bindings at that
                    ' point and is reported without leaving the function.
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If
            ' Dispose runs whether or not the connection opened, since the errors above are caught
            ' before reaching it.
            dbCon.Dispose()

        Catch
            ' This outer handler reports through Err.Description, as it does not capture an
            ' exception object.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        '*********************************************************
        ' FIN LECTURA SQL
        '*********************************************************


        Return tbl


    End Function
    ''' <summary>
    ''' Each lookup wrapper passes its target table, editor, source table, ID column, display column
    ''' and caption to CARGAR_COMBOBOX, together with the add mode flag and Refrescar, and returns
    ''' its result.
    ''' </summary>
    Function CreateDataTableRubros(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubros", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableSR(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblSR, GridLookUpEditSR, "SUBRUBROS", "ID_SR", "SR", "Subrubros", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableMarcas(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblMarcas, GridLookUpEditMARCAS, "MARCAS", "ID_MARCA", "MARCA", "Marcas", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableModelos(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblModelos, GridLookUpEditMODELOS, "MODELOS", "ID_MODELO", "MODELO", "Modelos", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableUnidadesMedida(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblUnidadMedida, GridLookUpEditUM, "UNIDADES MEDIDA", "ID_UM", "UM", "Unidades de Medida", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableMonedas(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblMonedas, GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", "Monedas", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableUT(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblUT, GridLookUpEditUT, "UNIDADES TIEMPO", "ID_UT", "UT", "Unidad de Tiempo", mbAddNewFlag, Refrescar)
    End Function



    ''' <summary>
    ''' Loads suppliers into tblProveedores and the supplier lookup. Call it first with Refrescar
    ''' False to build columns, then with True to reload rows only.
    ''' </summary>
    Function CreateDataTablePROVEEDORES(ByVal Refrescar As Boolean) As DataTable

        ' Columns are added only on the first load; a refresh clears rows and reuses the existing
        ' columns, so calling with False twice would try to add the same columns again.
        If Refrescar = False Then
            tblProveedores.Columns.Add("ID_ENTIDAD", GetType(String))
            tblProveedores.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
        Else
            tblProveedores.Rows.Clear()
        End If

        '*********************************************************
        ' INICIO LECTURA SQL
        '*********************************************************

        Dim sSQL As String

        ' Only the ID and full name are read from the supplier view, matching the two columns of
        ' tblProveedores.
        sSQL = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR]"


        Dim dbCon As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim dataAdapter As New SqlDataAdapter(sSQL, dbCon)
        Dim dataSet As New DataSet("consulta")

        Try
            Try
                dbCon.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True, False)
            End Try

            If dbCon.State = ConnectionState.Open Then

                Try
                    dataAdapter.Fill(dataSet, "consulta")
                    Dim x As Integer
                    ' As in CreateDataTable, the connection closes right after Fill and the rows
                    ' are copied from the DataSet.
                    dbCon.Close()
                    For x = 0 To dataSet.Tables("consulta").Rows.Count - 1
                        ' Rows pass through CreateRow with the PROVEEDORES key into the two string
                        ' columns.
                        tblProveedores.Rows.Add(CreateRow("PROVEEDORES", dataSet.Tables("consulta").Rows(x)))
                    Next

                    If Refrescar = False Then
                        ' Grid columns for the dropdown are created only on the first load, since
                        ' a refresh keeps the same view. The ID column is hidden and the name
                        ' column is captioned Proveedor.
                        Dim columnID_ENTIDAD As GridColumn = GridLookUpEditPROVEEDORES.Properties.View.Columns.AddField("ID_ENTIDAD")
                        columnID_ENTIDAD.VisibleIndex = 0
                        columnID_ENTIDAD.Caption = "?"
                        columnID_ENTIDAD.Visible = False

                        Dim columnENTIDAD_COMPLETA As GridColumn = GridLookUpEditPROVEEDORES.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        columnENTIDAD_COMPLETA.VisibleIndex = 1
                        columnENTIDAD_COMPLETA.Caption = "Proveedor"
                    End If

                    ' Data source and members are set on every call, so a refresh points the
                    ' lookup at the reloaded table again.
                    With GridLookUpEditPROVEEDORES.Properties
                        .DataSource = tblProveedores
                        ' DisplayMember is assigned twice in this block; the later value,
                        ' ENTIDAD_COMPLETA, is the one that takes effect.
                        .DisplayMember = "Proveedor"
                        .NullText = "[Elija un Item]"
                        ' The selected value is ID_ENTIDAD, which is what the binding to
                        ' ID_PROVEEDOR in CreateDataTable reads and writes.
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True, False)
                End Try

            End If
            ' Disposed here on both paths, whether or not the connection opened.
            dbCon.Dispose()

        Catch
            ' Reports through Err.Description because no exception object is captured in this
            ' handler.
            PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try


        '*********************************************************
        ' FIN LECTURA SQL
        '*********************************************************


        Return tblProveedores

    End Function


End Class
