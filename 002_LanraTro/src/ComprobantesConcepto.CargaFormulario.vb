' Loads the data behind a form for entering or viewing vouchers itemised by concept, for either
' suppliers or customers. The Load handler fills the lookup editors for entities, currencies, VAT
' rates and cost centres, then the concept items of the current voucher. It then switches the form
' between new-entry and view mode, setting captions, enabled panels and button visibility by mode,
' by EsProveedor and by reprint permission. The entity and item loaders each open their own
' SqlConnection, fill a DataSet, copy rows into a form-level DataTable through CreateRow, and
' report failures through PROCESAR_ERROR instead of throwing.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the value array for one row of the table named by Tabla, in that table's column
    ''' order, because DataTable.Rows.Add(Object()) assigns values by position. For example, "CP
    ''' ITEM CONCEPTO" yields ID_IC, ID_CP, ID_CC, DESCRIPCION, TOTAL, matching the five columns
    ''' added in CreateDataTableITEM_CONCEPTOS.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        'esta funcion retorna un array de objetos con los datos 
        'necesarios para cargar las filas de los DataTables
        '
        'Se usa con un DataRow para cargar el inicial. Este debe ser de la
        'misma estructura con que voy a cargar las filas de Contactos.
        '-------------------------------------------------------------------
        Select Case Tabla
            Case "COMPROBANTE"
                ' Copies 40 values, indexes 0 to 39, using the column names held in Campos, so
                ' Campos needs at least 40 entries.
                Dim newRow(39) As Object
                newRow(0) = dr(Campos(0))
                newRow(1) = dr(Campos(1))
                newRow(2) = dr(Campos(2))
                newRow(3) = dr(Campos(3))
                newRow(4) = dr(Campos(4))
                newRow(5) = dr(Campos(5))
                newRow(6) = dr(Campos(6))
                newRow(7) = dr(Campos(7))
                newRow(8) = dr(Campos(8))
                newRow(9) = dr(Campos(9))
                newRow(10) = dr(Campos(10))
                newRow(11) = dr(Campos(11))
                newRow(12) = dr(Campos(12))
                newRow(13) = dr(Campos(13))
                newRow(14) = dr(Campos(14))
                newRow(15) = dr(Campos(15))
                newRow(16) = dr(Campos(16))
                newRow(17) = dr(Campos(17))
                newRow(18) = dr(Campos(18))
                newRow(19) = dr(Campos(19))
                newRow(20) = dr(Campos(20))
                newRow(21) = dr(Campos(21))
                newRow(22) = dr(Campos(22))
                newRow(23) = dr(Campos(23))
                newRow(24) = dr(Campos(24))
                newRow(25) = dr(Campos(25))
                newRow(26) = dr(Campos(26))
                newRow(27) = dr(Campos(27))
                newRow(28) = dr(Campos(28))
                newRow(29) = dr(Campos(29))
                newRow(30) = dr(Campos(30))
                newRow(31) = dr(Campos(31))
                newRow(32) = dr(Campos(32))
                newRow(33) = dr(Campos(33))
                newRow(34) = dr(Campos(34))
                newRow(35) = dr(Campos(35))
                newRow(36) = dr(Campos(36))
                newRow(37) = dr(Campos(37))
                newRow(38) = dr(Campos(38))
                newRow(39) = dr(Campos(39))
                Return newRow
            Case "TC"
                Dim newRow(2) As Object
                newRow(0) = dr("ID_TC")
                newRow(1) = dr("TC")
                newRow(2) = dr("DESCRIPCION")
                Return newRow
            Case "ENTIDADES"
                Dim newRow(1) As Object
                newRow(0) = dr("ID_ENTIDAD")
                newRow(1) = dr("ENTIDAD_COMPLETA")
                Return newRow
            Case "CONCEPTOS COMPRA"
                Dim newRow(1) As Object
                newRow(0) = dr("ID_CC")
                newRow(1) = dr("CC")
                Return newRow
            Case "CP ITEM CONCEPTO"
                Dim newRow(4) As Object
                newRow(0) = dr("ID_IC")
                newRow(1) = dr("ID_CP")
                newRow(2) = dr("ID_CC")
                newRow(3) = dr("DESCRIPCION")
                newRow(4) = dr("TOTAL")
                Return newRow
            ' Produces the same two values as "CONCEPTOS COMPRA".
            Case "CC"
                Dim newRow(1) As Object
                newRow(0) = dr("ID_CC")
                newRow(1) = dr("CC")
                Return newRow
        End Select
        ' Returned for any Tabla not listed above.
        Return Nothing
    End Function

    ''' <summary>
    ''' With Refrescar False the five columns are added, so that call must happen only once per
    ''' form; a later call with False would try to add existing column names again. With True the
    ''' columns stay and only the rows are reloaded.
    ''' </summary>
    Public Function CreateDataTableITEM_CONCEPTOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblItemConceptos.Columns.Add("ID_IC", GetType(Integer))
            tblItemConceptos.Columns.Add("ID_CP", GetType(Integer))
            tblItemConceptos.Columns.Add("ID_CC", GetType(Integer))
            tblItemConceptos.Columns.Add("DESCRIPCION", GetType(String))
            tblItemConceptos.Columns.Add("TOTAL", GetType(Double))
        Else
            tblItemConceptos.Rows.Clear()
        End If
        ' The voucher id is concatenated into the query. Load calls this while IdNexoItemLocal is
        ' still 0 in new mode, so only rows with ID_CP = 0, if any, are loaded then.
        Dim cnSQL As String = "Select ID_IC,ID_CP,ID_CC,DESCRIPCION,TOTAL from [VISTA CP ITEMS CONCEPTO] where ID_CP=" & IdNexoItemLocal
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(cnSQL, cn)
        Dim dsC As New DataSet("consulta")
        Try

            ' A failed Open is reported through PROCESAR_ERROR. The connection then stays closed,
            ' nothing is filled, and the table is returned empty, or cleared when refreshing.
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableITEM_CONCEPTOS", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dsC, "consulta")
                    ' The connection is closed as soon as Fill returns, before the rows are
                    ' copied.
                    cn.Close()

                    Dim i As Integer
                    For i = 0 To dsC.Tables("consulta").Rows.Count - 1
                        tblItemConceptos.Rows.Add(CreateRow("CP ITEM CONCEPTO", dsC.Tables("consulta").Rows(i)))
                    Next
                    ' Set after loading, so each concept can appear once per voucher; if the
                    ' loaded rows already repeat an ID_CC, this line throws and the inner Catch
                    ' reports it.
                    tblItemConceptos.Columns("ID_CC").Unique = True
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableITEM_CONCEPTOS", Err.Number, ex.Message, True, False)
                End Try

            End If
            ' Runs after both the success and the failure path of the inner block.
            cn.Dispose()

        Catch ex As Exception
            ' The outer handler reports through the VB Err object, which the Catch fills in.
            PROCESAR_ERROR("CreateDataTableITEM_CONCEPTOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returns the same form-level table on each call, so a grid already bound to it stays
        ' bound after a refresh.
        Return tblItemConceptos
    End Function

    ''' <summary>
    ''' Order matters: the lookups are filled first, and IdNexoItemLocal is set before the items are
    ''' loaded. ModoAddSimple forces new mode even if the caller did not set mbAddNewFlag.
    ''' </summary>
    Private Sub ComprobantesConcepto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ModoAddSimple Then
            mbAddNewFlag = True
        End If

        CreateDataTableENTIDADES(False)
        CreateDataTableMONEDAS(False)
        CreateDataTableIVA(False)
        CreateDataTableCC(False)

        mbConcepto = True

        If mbAddNewFlag Then
            'Si es Nuevo
            IdNexoItemLocal = 0
        Else
            ' In view mode the items belong to the record currently selected by the caller.
            IdNexoItemLocal = IdRegistroActual
        End If

        'Color de panel de carga
        If EsProveedor = True Then
            Me.GroupControlDATOS.BackColor = Color.Khaki
        Else
            Me.GroupControlDATOS.BackColor = Color.SkyBlue
        End If

        'IB EN MODO PORCENTAJE
        If EsProveedor = True Then
            ' A value of "P" highlights txtPIBPROV in both branches; suppliers read AGRETIB and
            ' customers read AGPERIB.
            RetieneIB = PARAMETRO_SISTEMA("AGRETIB")

            If RetieneIB = "P" Then
                Me.txtPIBPROV.BackColor = Color.PowderBlue
            End If
        Else
            PercibeIB = PARAMETRO_SISTEMA("AGPERIB")

            If PercibeIB = "P" Then
                Me.txtPIBPROV.BackColor = Color.PowderBlue
            End If
        End If

        ' CONTROL_TC later reads tbl.Rows(0) except for suppliers in new mode, so tbl must hold at
        ' least one row by then.
        CreateDataTable()

        GridControlITEMS.DataSource = CreateDataTableITEM_CONCEPTOS(False)
        ' ID_IC becomes the key, so the loaded rows and any row added later must have distinct
        ' ID_IC values.
        tblItemConceptos.PrimaryKey = New DataColumn() {tblItemConceptos.Columns(0)}
        CreateDataTableCONCEPTOS(False)

        If EsProveedor = True Then
            Me.CheckIva.Visible = True
            Me.Text = "Carga Comprobantes Proveedores por Concepto"
        Else
            Me.CheckIva.Visible = False
            Me.Text = "Facturación Clientes por Concepto"
        End If

        If mbAddNewFlag Then  'NUEVO...

            EnNegro = False

            ActualizarImportes = False

            'TITLE
            Me.Text &= " - NUEVO"

            ' Fills the control field from CONTROL_CLAVE for the new voucher.
            Me.txtCONTROL.Text = CONTROL_CLAVE("NRO_CP", "A")

            ' The real id replaces 0 only after the items have already been queried with 0.
            IdNexoItemLocal = GENERAR_ID_ACTUAL()

            ' Opens a blank item row in the grid, ready for the first concept.
            Me.GridViewITEMS.AddNewRow()

            If EsProveedor = True Then
                Me.lblEntidad.Text = "Proveedor"
                Me.txtNroTalonario.Enabled = True
                Me.txtNroComprobante.Enabled = True
                Me.BOTONERA.Properties.Buttons(0).Caption = "Guardar y Agregar Nuevo"
                Me.BOTONERA.Properties.Buttons(1).Caption = "(F11) Guardar y Cerrar"
                Me.BOTONERA.Properties.Buttons(2).Visible = False

            Else
                Me.lblEntidad.Text = "Cliente"
                Me.txtNroTalonario.Enabled = False
                Me.txtNroComprobante.Enabled = False
                Me.BOTONERA.Properties.Buttons(0).Caption = "Facturar y Agregar Nuevo"
                Me.BOTONERA.Properties.Buttons(1).Caption = "Facturar y Cerrar"
                ' For customers the voucher number fields and the fiscal group are not editable.
                Me.GroupControlFISCAL.Enabled = False
            End If
            Me.BOTONERA.Properties.Buttons(2).Visible = False 'elimina un boton con respecto a consulta

        Else 'MODO CONSULTA
            Me.Text &= " - CONSULTA"

            ' ActualizarImportes is raised only for the duration of the ACTUALIZAR_IMPORTES call,
            ' so totals are recomputed once for the voucher being viewed.
            ActualizarImportes = True

            ACTUALIZAR_IMPORTES()

            ActualizarImportes = False
            Me.BOTONERA.Properties.Buttons(3).Caption = "(F12) Salir"
            Me.BOTONERA.Properties.Buttons(0).Visible = False
            Me.BOTONERA.Properties.Buttons(1).Visible = False
            Me.GridViewITEMS.OptionsBehavior.Editable = False
            Me.GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            Me.GroupControlDATOS.Enabled = False
            Me.GridControlITEMS.Enabled = True
            Me.PanelControlPIE.Enabled = False

            'PERMISOS DE ACCESO --------------------- Se permite la anulacion solo si no esta anulada y no es proveedor
            If Me.txtAnulada.Visible = False And EsProveedor = False Then
                Me.BOTONERA.Properties.Buttons(2).Visible = True
            Else
                Me.BOTONERA.Properties.Buttons(2).Visible = False
            End If
        End If


        ' ***************************************************************************************************
        'PERMISOS DE REIMPRESION ------------------- Se permite la reimpresion dependiendo de los permisos
        ' ***************************************************************************************************


        If EsProveedor = True Then
            ' The permission checks come after the mode branches and can only hide Buttons(2),
            ' never show it. In new mode the button is already hidden.
            If AUTORIZAR_PERMISO("CP_REIM_COMP") = False Then
                Me.BOTONERA.Properties.Buttons(2).Visible = False
            End If
        Else
            If AUTORIZAR_PERMISO("VE_REIM_COMP") = False Then
                Me.BOTONERA.Properties.Buttons(2).Visible = False
            End If
        End If


        ' ******************************************************************************
        'LLAMADA DESDE SEGUIMIENTO DE COMPROBANTES (COBRANZAS O PAGOS A PROVEEDORES)
        ' *******************************************************************************

        If mbAddNewFlag = True AndAlso mbFacManual = False AndAlso NombreTablaGrillaPanel = "Entidades" Then
            Me.GridLookUpEditEntidades.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
        End If

        If mbAddNewFlag = True Then
            ' The due date is set only for new vouchers; in view mode the stored data is kept.
            SETEAR_FECHA_VENCIMIENTO()
        End If

        CONTROL_TC()
        ' Leaves focus on the entity selector.
        GridLookUpEditEntidades.Select()
    End Sub

    ''' <summary>
    ''' For a new supplier voucher, the three known movement types are written to txtTC and locked.
    ''' Any other type leaves the field empty and editable. In every other case, the description is
    ''' looked up in TIPO COMPROBANTES from the ID_TC in the first row of tbl. Example: a new
    ''' supplier voucher with TipoMovimiento "Nota de Crédito" shows "Nota de Crédito" with the
    ''' field disabled.
    ''' </summary>
    Private Sub CONTROL_TC()
        If mbAddNewFlag = True And EsProveedor = True Then
            Select Case TipoMovimiento
                Case "Factura"
                    Me.txtTC.Text = TipoMovimiento
                    Me.txtTC.Enabled = False
                Case "Nota de Crédito"
                    Me.txtTC.Text = TipoMovimiento
                    Me.txtTC.Enabled = False
                Case "Nota de Débito"
                    Me.txtTC.Text = TipoMovimiento
                    Me.txtTC.Enabled = False
                Case Else
                    Me.txtTC.Text = ""
            End Select
        Else
            ' Needs tbl to contain at least one row, or Rows(0) throws.
            Me.txtTC.Text = DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "ID_TC", "DESCRIPCION", tbl.Rows(0).Item("ID_TC").ToString, False)
        End If

    End Sub

    ''' <summary>
    ''' Supplier lists are limited to TP 'Servicios'. In new mode only active entities (ACTIVO_B =
    ''' 1) are offered. In view mode inactive ones are included, so the entity of an existing
    ''' voucher still resolves after it has been deactivated.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
        Else
            tblENTIDADES.Rows.Clear()
        End If
        Dim cnSQL As String
        If Me.mbAddNewFlag Then
            If EsProveedor Then
                cnSQL = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' and TP='Servicios' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
            Else
                cnSQL = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
            End If
        Else
            If EsProveedor Then
                cnSQL = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' and TP='Servicios' ORDER BY ENTIDAD_COMPLETA"
            Else
                cnSQL = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ENTIDAD_COMPLETA"
            End If
        End If
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(cnSQL, cn)
        Dim dsC As New DataSet("consulta")
        Try

            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dsC, "consulta")
                    cn.Close()

                    Dim i As Integer
                    For i = 0 To dsC.Tables("consulta").Rows.Count - 1
                        ' Rows are copied in query order, which is sorted by ENTIDAD_COMPLETA.
                        tblENTIDADES.Rows.Add(Me.CreateRow("ENTIDADES", dsC.Tables("consulta").Rows(i)))
                    Next

                    ' Grid columns are added only on the first load; adding them on a refresh
                    ' would create a second copy of each column.
                    If Refrescar = False Then

                        Dim ColRepo As DevExpress.XtraGrid.Columns.GridColumn
                        Dim ColMostrar As DevExpress.XtraGrid.Columns.GridColumn
                        ColRepo = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        ColRepo.VisibleIndex = 0
                        ColRepo.Caption = "?"
                        ' The id column exists so the view holds the value but stays hidden; users
                        ' see only the name column.
                        ColRepo.Visible = False
                        ColMostrar = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        ColMostrar.VisibleIndex = 1
                        ColMostrar.Caption = "Entidad"
                        ColMostrar.Width = 250
                    End If

                    ' Rebound on every call, including refreshes, so the editor always points to
                    ' the reloaded tblENTIDADES.
                    With GridLookUpEditEntidades.Properties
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
            cn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        Return tblENTIDADES
    End Function

    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        ' The remaining lookups are delegated to CARGAR_COMBOBOX. Its arguments are the target
        ' table, the editor, the source name, the id column, the display column, the caption, the
        ' mode flag and Refrescar.
        Return CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", Me.mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableIVA(ByVal Refrescar As Boolean) As DataTable
        ' The VAT-rate lookup fills tblTC from TASAS IVA, keyed by ID_TI and showing TI.
        Return CARGAR_COMBOBOX(tblTC, Me.GridLookUpEditIVA, "TASAS IVA", "ID_TI", "TI", "Tasa de IVA", Me.mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        ' Currencies are keyed by ID_MONEDA and shown by NOMBRE.
        Return CARGAR_COMBOBOX(tblMonedas, Me.GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", "Moneda", Me.mbAddNewFlag, Refrescar)
    End Function

End Class
