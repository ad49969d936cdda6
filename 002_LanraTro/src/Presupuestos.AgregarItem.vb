Imports System.Data.SqlClient

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Metodos para modo NO Transaccional"
    ''' <summary>
    ''' Adds a customer, an insurer, a vehicle or a cause from its lookup, as OrdenTrabajo does: the
    ''' dialog hands the new value back in ValorNuevoSimple, the list is reloaded and the value
    ''' selected.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Cleared first, so a value left by an earlier dialog is not taken as a new record.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        ' UCase makes the table name case-insensitive, and a name not listed below opens nothing.
        Select Case UCase(TablaCombo)
            Case "ENTIDADES"
                ' Only customers and causes check a permission; insurers and vehicles open without
                ' one.
                If AUTORIZAR_PERMISO("VE_ADD_CLIE") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' ModoAddSimple is true only while the dialog is open.
                ModoAddSimple = True
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    ' The list is reloaded with the new id before it is selected, so the lookup
                    ' can find the value.
                    CreateDataTableENTIDADES(True, ValorNuevoSimple)
                    GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                End If
            Case "SEGUROS"
                ModoAddSimple = True
                EsProveedor = False
                ' An insurer is added through the same entity dialog, with EsProveedor false and
                ' SeguroViaPre true, and SeguroViaPre is reset once the dialog closes.
                SeguroViaPre = True
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                SeguroViaPre = False
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    ' Unlike customers and vehicles, the insurer list is reloaded without passing
                    ' the new value.
                    CreateDataTableSEGUROS(True)
                    GridLookUpEditSEGUROS.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                End If
            Case "VEHICULOS"
                ModoAddSimple = True
                AbmVehiculos.ShowDialog()
                AbmVehiculos.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    CreateDataTableVEHICULOS(True, ValorNuevoSimple)
                    GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                End If
            Case "CAUSAS"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' The generic single-field dialog is pointed at the CAUSAS table and its id and
                ' name columns.
                mRegistroSimple.frmCaption = "Causas Ordenes de Reparación"
                mRegistroSimple.frmLabel = "Causa Orden"
                mRegistroSimple.frmNombreTabla = "CAUSAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_CAUSA"
                mRegistroSimple.frmNombreRegistro = "CAUSA"
                ' AgregaItem with IdNexoItem 0 opens the dialog to add a record rather than edit
                ' one.
                AgregaItem = True
                IdNexoItem = 0
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If ValorNuevoSimple <> "" Then
                    CreateDataTableCAUSAS(True)
                    ' The dialog returns the cause text, so its ID_CAUSA is looked up by that name
                    ' before it is selected.
                    GridLookUpEditCAUSAS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    ValorNuevoSimple = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' With SISBUS "S", opens the search for TablaBuscar ("Clientes" or "Vehiculos") and selects
    ''' the one chosen, after reloading the list with it.
    ''' </summary>
    Private Sub LLAMAR_BUSQUEDA()
        ' Nothing happens unless the SISBUS system parameter is "S".
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            CadenaBuscar = "?"
            Select Case TablaBuscar
                Case "Clientes"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    ' IdBuscar of -1 means the search closed without a choice.
                    If IdBuscar <> -1 Then
                        CreateDataTableENTIDADES(True, IdBuscar)
                        GridLookUpEditEntidades.EditValue = IdBuscar
                    End If
                Case "Vehiculos"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    If IdBuscar <> -1 Then
                        CreateDataTableVEHICULOS(True, IdBuscar)
                        GridLookUpEditVEHICULOS.EditValue = IdBuscar
                    End If
            End Select
        End If
    End Sub
#End Region

#Region "ARTICULOS Y ACCIONES"
    ''' <summary>
    ''' The first call (Refrescar False) adds the columns and binds the item lookup of the grid;
    ''' later calls only reload the rows.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable
        ' The first call must pass False, because a second call with False would add the columns
        ' again and Columns.Add throws on a duplicate name.
        If Refrescar = False Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(System.String))
            tblArticulos.Columns.Add("ARTICULO", GetType(System.String))
            tblArticulos.Columns.Add("BAJA_B", GetType(System.Boolean))
        Else
            ' A refresh keeps the columns and the lookup binding and only replaces the rows.
            tblArticulos.Rows.Clear()
        End If
        Try
            Dim ds As New DataSet("consulta")
            Using da As New SqlDataAdapter("Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO", CadenaConexionSQLWindows)
                da.Fill(ds, "consulta")
            End Using
            For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                ' Each query row is turned into a list row by CreateRow for "ARTICULOS".
                tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(i)))
            Next
            If Refrescar = False Then
                Dim col As DevExpress.XtraGrid.Columns.GridColumn
                ' The id column stays hidden in the dropdown but remains the ValueMember that is
                ' stored.
                col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                col.VisibleIndex = 0 : col.Visible = False
                col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                col.VisibleIndex = 1
                col.Caption = "Items"
                With RepositoryItemGridLookUpEditARTICULOS
                    .DataSource = tblArticulos
                    .NullText = "[Elija un Item]"
                    .ValueMember = "ID_ARTICULO"
                    .DisplayMember = "ARTICULO"
                    .View.BestFitColumns()
                End With
            End If
        Catch ex As Exception
            ' Errors are reported through PROCESAR_ERROR, and the table is returned with the rows
            ' loaded so far.
            PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            Err.Clear()
        End Try
        Return tblArticulos
    End Function

    Public Function CreateDataTableACCIONES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            ' Action ids are Int32, while article ids are kept as strings.
            tblAcciones.Columns.Add("ID_ACCION", GetType(System.Int32))
            tblAcciones.Columns.Add("ACCION", GetType(System.String))
        Else
            tblAcciones.Rows.Clear()
        End If
        Try
            Dim ds As New DataSet("consulta")
            Using da As New SqlDataAdapter("Select * from [ACCIONES] ORDER BY ACCION", CadenaConexionSQLWindows)
                da.Fill(ds, "consulta")
            End Using
            For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                tblAcciones.Rows.Add(CreateRow("ACCIONES", ds.Tables("consulta").Rows(i)))
            Next
            If Refrescar = False Then
                Dim col As DevExpress.XtraGrid.Columns.GridColumn
                col = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ID_ACCION")
                col.VisibleIndex = 0 : col.Visible = False
                col = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ACCION")
                col.VisibleIndex = 1
                col.Caption = "Items"
                With RepositoryItemGridLookUpEditACCIONES
                    .DataSource = tblAcciones
                    .NullText = "[Elija un Item]"
                    .ValueMember = "ID_ACCION"
                    .DisplayMember = "ACCION"
                    .View.BestFitColumns()
                End With
            End If
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
            Err.Clear()
        End Try
        Return tblAcciones
    End Function
#End Region

#Region "ID del presupuesto"
    ''' <summary>
    ''' Inserts a placeholder PRE row whose NRO is "-" followed by the control number and reads its
    ''' ID back by that NRO, as ComprobantesItem and Remitos do; saving fills in the real values.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer
        ' The placeholder uses the form's own control number.
        Return GENERAR_ID_DUPLICADO(txtCONTROL.Text)
    End Function

    ''' <summary>
    ''' The same placeholder for the copy of a quote, under the number chosen for it.
    ''' </summary>
    Private Function GENERAR_ID_DUPLICADO(ByVal NroControl As String) As Integer
        ' The parameterized insert sets only NRO, and saving later fills in the other columns.
        Using Conexion As New SqlConnection(CadenaConexionSQLWindows), Comando As New SqlCommand("insert into [PRE] (NRO) values (@NRO)", Conexion)
            Comando.Parameters.AddWithValue("@NRO", "-" & NroControl)
            Conexion.Open()
            Comando.ExecuteNonQuery()
        End Using
        ' The new id is read back by the marked number. For example, NroControl "125" is stored
        ' and searched as NRO "-125".
        Return DEVOLUCION_PRIMARIA("PRE", "NRO", "ID_PRE", "-" & NroControl, True)
    End Function
#End Region

End Class
