' Loads one stock voucher and its lines from SQL Server into form-level DataTables and wires them
' to DevExpress editors. Each loader follows the same path: it defines columns on the first call
' or empties rows on a refresh, opens a connection, fills a scratch DataSet, then copies each row
' into the form's table through CreateRow. CreateRow is the shared mapper, keyed by table name,
' and its array order must match the column order each loader defines. The voucher header and item
' queries are filtered by IdNexoItemLocal, and mbAddNewFlag decides whether the header controls
' get defaults or the loaded row's values. Failures are reported through PROCESAR_ERROR and
' swallowed, so each loader still returns its table, possibly empty.
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports LanraTro.DinamicReport
Imports LanraTro.VariablesGlobales
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports KRN_FuncionesGenerales.FuncionesGenerales
Imports KRN_ManejoDeErrores
Imports KRN_VariablesGlobales
Imports USR_FuncionesGenerales.FuncionesGenerales
Imports System.Data.SqlClient


Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

    Dim renglones As Integer = 80
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Holds the voucher header. CreateDataTable defines its columns, fills it and binds several
    ''' editors to it, so those editors read and write its current row.
    ''' </summary>
    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblDepositos As New DataTable("DEPOSITOS")
    Dim tblDepositosDest As New DataTable("DEPOSITOS DEST")
    Dim tblItems As New DataTable("ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblCodArticulos As New DataTable("COD ARTICULOS")
    Dim tblDepositosItems As New DataTable("DEPOSITOS ITEMS")
    Dim tblUM As New DataTable("UM")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Public mbCerrar As Boolean = False
    ''' <summary>
    ''' Column names in the exact order CreateDataTable adds them. CreateRow reads the "COMPROBANTE"
    ''' values by these names into the same positions, so entry i must stay aligned with column i of
    ''' tbl.
    ''' </summary>
    Public Campos() = {"ID_CS", "ID_USUARIO", "FECHA", "ID_TC", "LETRA", "TALONARIO",
                       "NRO", "ID_DEP_ORIG", "ID_DEP_DEST", "OBSERVACIONES", "TOTAL",
                       "CONTROL", "REFERENCIA", "ID_EC", "ANULADO_B", "TM", "VALORIZADO_B", "ID_ENTIDAD"}
    Public Valorizado As Boolean = False

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Builds a positional value array from a source row. DataRowCollection.Add assigns values by
    ''' index, so each case lists its values in the target table's column order. Values are read by
    ''' column name, so the order of columns in the source query does not matter. An unrecognised
    ''' table name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "COMPROBANTE"
                ' 18 slots, indexes 0 through 17, one for each entry of Campos.
                Dim values(17) As Object

                values(0) = dr(Campos(0))
                values(1) = dr(Campos(1))
                values(2) = dr(Campos(2))
                values(3) = dr(Campos(3))
                values(4) = dr(Campos(4))
                values(5) = dr(Campos(5))
                values(6) = dr(Campos(6))
                values(7) = dr(Campos(7))
                values(8) = dr(Campos(8))
                values(9) = dr(Campos(9))
                values(10) = dr(Campos(10))
                values(11) = dr(Campos(11))
                values(12) = dr(Campos(12))
                values(13) = dr(Campos(13))
                values(14) = dr(Campos(14))
                values(15) = dr(Campos(15))
                values(16) = dr(Campos(16))
                values(17) = dr(Campos(17))


                Return values

            Case "ARTICULOS"

                Dim values(1) As Object

                values(0) = dr("ID_ARTICULO")
                values(1) = dr("ARTICULO")

                Return values
            Case "COD ARTICULOS"

                Dim values(1) As Object

                values(0) = dr("ID_ARTICULO")
                values(1) = dr("CODIGO")

                Return values
            Case "DEPOSITOS"

                Dim values(1) As Object

                values(0) = dr("ID_DEPOSITO")
                values(1) = dr("DEPOSITO_COMPLETO")

                Return values

            Case "DEPOSITOS ITEMS"

                Dim values(2) As Object

                values(0) = dr("ID_DEPOSITO")
                values(1) = dr("CODIGO")
                values(2) = dr("DEPOSITO_COMPLETO")

                Return values

            Case "UNIDADES MEDIDA"

                Dim values(1) As Object

                values(0) = dr("ID_UM")
                values(1) = dr("UM")

                Return values
            Case "ITEMS"
                ' Ten slots match tblItems: nine copied columns plus a computed TOTAL. The query
                ' returns TM_ITEM after PUNIT, but the slot order follows tblItems, where TM_ITEM
                ' is fifth.
                Dim Values(9) As Object

                Values(0) = dr("ID")
                Values(1) = dr("ID_CS")
                Values(2) = dr("ID_ARTICULO")
                Values(3) = dr("DESCRIPCION")
                Values(4) = dr("TM_ITEM")
                Values(5) = dr("ID_DEPOSITO")
                Values(6) = dr("ID_UM")
                Values(7) = dr("CANTIDAD")
                Values(8) = dr("PUNIT")
                ' The line total is not read from the database; it is quantity times unit price.
                ' For example, CANTIDAD 3 and PUNIT 12.5 give 37.5. A null in either column makes
                ' the conversion throw, and the calling loader's catch reports it, keeping the
                ' rows already added.
                Values(9) = CType(dr("CANTIDAD"), Double) * CType(dr("PUNIT"), Double)

                Return Values

            Case "ENTIDADES"
                Dim Values(3) As Object

                Values(0) = dr("ID_ENTIDAD")
                Values(1) = dr("ENTIDAD_COMPLETA")
                Values(2) = dr("CLASE_ENTIDAD")
                Values(3) = dr("ACTIVO_B")

                Return Values
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Refrescar False must come first and only once, because adding column names that already
    ''' exist throws outside any handler. Refrescar True assumes the schema exists and only clears
    ''' the rows before reloading.
    ''' </summary>
    Public Function CreateDataTable_ITEMS(ByVal Refrescar As Boolean) As DataTable



        If Refrescar = False Then
            With tblItems
                .Columns.Add("ID", GetType(Int32))
                .Columns.Add("ID_CS", GetType(Int32))
                .Columns.Add("ID_ARTICULO", GetType(Int32))
                .Columns.Add("DESCRIPCION", GetType(String))
                .Columns.Add("TM_ITEM", GetType(String))
                .Columns.Add("ID_DEPOSITO", GetType(Int32))
                .Columns.Add("ID_UM", GetType(Int32))
                .Columns.Add("CANTIDAD", GetType(Double))
                .Columns.Add("PUNIT", GetType(Double))


                ' TOTAL has no source column in the query; CreateRow fills it from CANTIDAD and
                ' PUNIT.
                .Columns.Add("TOTAL", GetType(Double))
            End With

        Else
            tblItems.Rows.Clear()
        End If

        ' Only lines of the current voucher with KARDEX_B = 1 are loaded. KARDEX_B is selected for
        ' the filter but is not copied into tblItems.
        Dim Cadena = "Select ID,ID_CS,ID_ARTICULO,DESCRIPCION,ID_DEPOSITO,ID_UM,CANTIDAD,PUNIT,TM_ITEM,KARDEX_B from [VISTA CS ITEMS] where KARDEX_B=1 AND ID_CS=@ID_CS"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)

        Dim da As New SqlDataAdapter(Cadena, cn)
        da.SelectCommand.Parameters.AddWithValue("@ID_CS", IdNexoItemLocal)

        Dim ds As New DataSet("consulta")



        Try
            Try
                ' A failed open is reported to the user. The state check below then skips
                ' the fill, and the table comes back empty, or unchanged on a refresh.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)
            End Try


            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed before copying, because the rows are read from the
                    ' filled DataSet rather than from the connection.
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("ITEMS", ds.Tables("consulta").Rows(i)))
                    Next

                    ' Set after the fill, so duplicate IDs in the result make this throw, and the
                    ' inner catch reports it. On a refresh the constraint is already set and is
                    ' checked as rows are added.
                    tblItems.Columns("ID").Unique = True
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)

                End Try

            End If
            ' Reached after a failed open or a failed fill, because both inner handlers swallow
            ' their exception.
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        ' Returns the same field instance on every call, so anything already bound to tblItems
        ' sees the reloaded rows.
        Return tblItems

    End Function
    ''' <summary>
    ''' Has no refresh flag. On a repeat call, the first duplicate column throws and the silent
    ''' catch skips the rest of the schema. New rows are then appended, while the controls below
    ''' still read Rows(0).
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim i As Integer = 0
        Try
            With tbl

                .Columns.Add("ID_CS", GetType(Int32))
                .Columns.Add("ID_USUARIO", GetType(Int32))
                .Columns.Add("FECHA", GetType(Date))
                .Columns.Add("ID_TC", GetType(Int32))
                .Columns.Add("LETRA", GetType(String))
                .Columns.Add("TALONARIO", GetType(Int32))
                .Columns.Add("NRO", GetType(Int32))
                .Columns.Add("ID_DEP_ORIG", GetType(Int32))
                .Columns.Add("ID_DEP_DEST", GetType(Int32))
                .Columns.Add("OBSERVACIONES", GetType(String))
                .Columns.Add("TOTAL", GetType(Double))
                .Columns.Add("CONTROL", GetType(String))
                .Columns.Add("REFERENCIA", GetType(String))
                .Columns.Add("ID_EC", GetType(Int32))
                .Columns.Add("ANULADO_B", GetType(Boolean))
                .Columns.Add("TM", GetType(String))

                .Columns.Add("VALORIZADO_B", GetType(Boolean))
                .Columns.Add("ID_ENTIDAD", GetType(Int32))

            End With

        Catch
            Err.Clear()
        End Try
        ' Selects every column of CS. CreateRow picks only the Campos names, so extra columns are
        ' ignored, but a missing one throws and is reported.
        Dim Cadena = "Select * from [CS] where ID_CS=@ID_CS"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)

        Dim da As New SqlDataAdapter(Cadena, cn)
        da.SelectCommand.Parameters.AddWithValue("@ID_CS", IdNexoItemLocal)

        Dim ds As New DataSet("consulta")



        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1

                        tbl.Rows.Add(CreateRow("COMPROBANTE", ds.Tables("consulta").Rows(i)))
                    Next
                    ' In add mode the editors get today's server date and a zero total, whatever
                    ' rows the query returned; the header row is not pushed into the controls.
                    If mbAddNewFlag = True Then
                        txtFechaComprobante.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) ' CATE FECHA DE HOY en AddNew
                        ' The decimal comma matches the text format the total box is given here.
                        txtTotal.Text = "0,00"
                    Else


                        ' Edit mode reads Rows(0). If no header matched the id, this throws, the
                        ' inner catch reports it, and the controls below stay unset.
                        lblConfecciona.Text = "Confecciona: " & DEVOLUCION_PRIMARIA("USUARIOS", "ID_USUARIO", "USUARIO", CStr(tbl.Rows(0).Item("ID_USUARIO")), False)

                        txtFechaComprobante.DateTime = tbl.Rows(0).Item("FECHA")
                        txtNroTalonario.Text = MASCARA_CEROS((tbl.Rows(0).Item("TALONARIO")), 4)

                        txtNroComprobante.Text = MASCARA_CEROS((tbl.Rows(0).Item("NRO")), 8)


                        ' The origin deposit is both assigned and bound, while the destination
                        ' deposit and observations are only bound. Bound editors write edits back
                        ' into tbl's current row. LETRA, the date, the numbers and the entity are
                        ' copied once and are not bound, so editing them leaves tbl unchanged.
                        GridLookUpEditDEP_ORIG.EditValue = tbl.Rows(0).Item("ID_DEP_ORIG")
                        GridLookUpEditDEP_ORIG.DataBindings.Add("EditValue", tbl, "ID_DEP_ORIG")


                        GridLookUpEditDEP_DEST.DataBindings.Add("EditValue", tbl, "ID_DEP_DEST")

                        txtLETRA.Text = tbl.Rows(0).Item("LETRA")


                        txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")


                        lblEstado.Text = "Estado: " & DEVOLUCION_PRIMARIA("ESTADOS COMPROBANTE", "ID_EC", "EC", CStr(tbl.Rows(0).Item("ID_EC")), False)

                        ' The stored total is shown without its sign, so a stored -150 displays as
                        ' 150.
                        txtTotal.Text = Math.Abs(tbl.Rows(0)("TOTAL"))

                        If tbl.Rows(0).Item("VALORIZADO_B") = True Then
                            CheckBoxVALORIZADO.CheckState = CheckState.Checked
                        Else
                            CheckBoxVALORIZADO.CheckState = CheckState.Unchecked
                        End If

                        ' Only the visibility of the annulled marker depends on ANULADO_B; no
                        ' editor is disabled here.
                        If tbl.Rows(0).Item("ANULADO_B") = True Then
                            txtAnulada.Visible = True
                        Else
                            txtAnulada.Visible = False
                        End If

                        GridLookUpEditEntidades.EditValue = tbl.Rows(0).Item("ID_ENTIDAD")

                    End If


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

                End Try

            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl

    End Function

    ''' <summary>
    ''' Loads the article list used by the item grid's lookup editor. The query has no parameter, so
    ''' every call returns the full filtered list.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable


        If Refrescar = False Then
            With tblArticulos
                .Columns.Add("ID_ARTICULO", GetType(String))
                .Columns.Add("ARTICULO", GetType(String))

            End With

        Else
            tblArticulos.Rows.Clear()
        End If

        ' Only articles whose name starts with "C-" and that have KARDEX_B = 1 are offered, sorted
        ' by name.
        Dim Cadena = "Select * from [VISTA COMBOBOX ARTICULOS] WHERE ARTICULO LIKE ('C-%') and KARDEX_B=1 ORDER BY ARTICULO"

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)

        Dim da As New SqlDataAdapter(Cadena, cn)

        Dim ds As New DataSet("consulta")



        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try


            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(i)))
                    Next


                    ' TENEMOS QUE DEFINIR LAS COLUMNAS DEL GRID_LOOKUPEDIT


                    If Refrescar = False Then
                        With RepositoryItemGridLookUpEditARTICULOS

                            Dim _Column14 = CType(RepositoryItemGridLookUpEditARTICULOS.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("ID_ARTICULO")
                            _Column14.VisibleIndex = 0
                            ' The id column stays hidden because it serves only as ValueMember.
                            ' The editor stores ID_ARTICULO and shows the ARTICULO text.
                            _Column14.Visible = False

                            Dim _Column15 = CType(RepositoryItemGridLookUpEditARTICULOS.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("ARTICULO")
                            _Column15.VisibleIndex = 1
                            _Column15.Caption = "Items"

                            With RepositoryItemGridLookUpEditARTICULOS
                                .DataSource = tblArticulos
                                .NullText = "[Elija un Item]"
                                .ValueMember = "ID_ARTICULO"
                                .DisplayMember = "ARTICULO"
                                .View.BestFitColumns()

                            End With
                        End With
                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)


                End Try

            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        Return tblArticulos

    End Function
    ''' <summary>
    ''' Loads the enabled deposits for the item grid's deposit lookup. It uses the same first-load
    ''' and refresh split as the article loader.
    ''' </summary>
    Public Function CreateDataTableDEPOSITOITEMS(ByVal Refrescar As Boolean) As DataTable


        If Refrescar = False Then
            With tblDepositosItems
                .Columns.Add("ID_DEPOSITO", GetType(String))
                .Columns.Add("CODIGO", GetType(String))
                .Columns.Add("DEPOSITO_COMPLETO", GetType(String))
            End With

        Else
            tblDepositosItems.Rows.Clear()
        End If

        ' Reads the view without a parameter, ordered by the full deposit name so the dropdown
        ' lists deposits alphabetically.
        Dim Cadena = "Select ID_DEPOSITO,CODIGO,DEPOSITO_COMPLETO from [VISTA DEPOSITOS HABILITADOS] ORDER BY DEPOSITO_COMPLETO"

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)

        Dim da As New SqlDataAdapter(Cadena, cn)

        Dim ds As New DataSet("consulta")
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableDEPOSITOITEMS", Err.Number, ex.Message, True, False)
            End Try


            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblDepositosItems.Rows.Add(CreateRow("DEPOSITOS ITEMS", ds.Tables("consulta").Rows(i)))
                    Next


                    ' TENEMOS QUE DEFINIR LAS COLUMNAS DEL GRID_LOOKUPEDIT


                    If Refrescar = False Then
                        With RepositoryItemGridLookUpEditDEPOSITOS

                            ' The id column is hidden because it is used only as the stored value.
                            Dim _Column17 = CType(RepositoryItemGridLookUpEditDEPOSITOS.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("ID_DEPOSITO")
                            _Column17.VisibleIndex = 0
                            _Column17.Visible = False

                            Dim _Column18 = CType(RepositoryItemGridLookUpEditDEPOSITOS.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("CODIGO")
                            _Column18.VisibleIndex = 1
                            _Column18.Caption = "Cod"


                            Dim _Column20 = CType(RepositoryItemGridLookUpEditDEPOSITOS.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("DEPOSITO_COMPLETO")
                            _Column20.VisibleIndex = 1
                            _Column20.Caption = "Depósito"

                            ' The editor stores ID_DEPOSITO and shows CODIGO in the closed cell,
                            ' while the dropdown also lists the full deposit name.
                            With RepositoryItemGridLookUpEditDEPOSITOS
                                .DataSource = tblDepositosItems
                                .NullText = "[Elija un Item]"
                                .ValueMember = "ID_DEPOSITO"
                                .DisplayMember = "CODIGO"
                                .View.BestFitColumns()

                            End With
                        End With
                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableDEPOSITOITEMS", Err.Number, ex.Message, True, False)


                End Try

            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableDEPOSITOITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        ' Returns the shared field, which is also the lookup's DataSource, so a refresh updates
        ' the lookup in place.
        Return tblDepositosItems

    End Function
End Class
