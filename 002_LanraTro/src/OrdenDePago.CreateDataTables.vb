' Loads and shapes the data behind the payment-order form's lookups and grids, and reacts when the
' supplier entity changes or balances are applied. Each CreateDataTable function that builds its
' own table adds columns on its first call (Refrescar False) and only clears rows on later calls.
' It then builds a query from mbAddNewFlag, EnNegro or the chosen entity, fills a DataSet, copies
' each row through CreateRow into a form-level table, and returns that same table object. Choosing
' an entity enables the balance and value panels and reads its earnings-withholding code. The
' apply-balances button clears the grids, shows a modal dialog, reloads balances, optionally
' computes withholdings, and then recalculates the balance.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.SIS_FuncionesGenerales
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading
Imports DevExpress.XtraEditors

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    ''----------------------------------------------------------------------------------------------------------------------------
    ''DECLARACION DE VARIABLES GENERALES
    ''----------------------------------------------------------------------------------------------------------------------------
    Private m_confirmar As Boolean = True, m_cambios As Boolean = False, m_guardar As Boolean = False, m_cancelar As Boolean = False
    Private tbl As New Data.DataTable(NombreTabla)
    ''' <summary>
    ''' These tables are created once per form instance and reused. Each CreateDataTable function
    ''' fills and returns the same object, so anything bound to it sees later refreshes.
    ''' </summary>
    Private tblEntidades As New DataTable("ENTIDADES")
    Private tblCC As New DataTable("CC")
    Private tblSaldos As New DataTable("OP-SALDOS")
    Private tblCtaCte As New DataTable("CTACTE")
    Private tblValores As New DataTable("OP-VALORES")
    Private tblTipopagoEntidad As New DataTable("TIPOS PAGO ENTIDAD")
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Private Campos() As String = {"ID_OP", "FECHA_OP", "TALONARIO", "NRO_OP", "ID_PROVEEDOR", "TOTAL_SALDOS", "TOTAL_OP", "OBSERVACIONES", "REFERENCIA", "N_B", "PER_IB_PCIA", "NRO_RET", "ID_CC", "NRO_RET_GAN"}
    Private ComboConceptos As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private CopiaFiel As String = ""
    Private AplicarRetencion As Boolean = False
    Private AplicarRetencionGanancias As Boolean = False
    ''' <summary>
    ''' Holds text, not a number. It is replaced by the entity's RG value when an entity is chosen,
    ''' and lblRG shows it.
    ''' </summary>
    Private RetencionGanancias As String = "0,00"

#Region "PRINCIPAL"
    Public Sub New()
        'Este llamado es exigido por el Diseñador.
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
    ''----------------------------------------------------------------------------------------------------------------------------    
    ''CARGO LOS DATOS DEL COMBO CENTRO DE COSTO
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        ' Center-of-cost lookup: source CENTRO COSTO, key ID_CC, display CC. Refrescar and
        ' mbAddNewFlag are passed straight to the shared combobox helper, whose result is
        ' returned.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", mbAddNewFlag, Refrescar)
    End Function
    ''----------------------------------------------------------------------------------------------------------------------------    
    ''CARGO LOS DATOS DEL COMBO ENTIDADES PROVEEDOR 
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        ' Same helper as above, with the supplier-entity view keyed by ID_ENTIDAD and displaying
        ' ENTIDAD_PAGO.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
    End Function

#End Region

    Private Sub GridLookUpEditENTIDADES_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.EditValueChanged
        ' A text that starts with "[" is treated like an empty one. The payment panels stay
        ' disabled until a real entity is shown.
        If GridLookUpEditENTIDADES.Text.StartsWith("[") Or GridLookUpEditENTIDADES.Text = "" Then
            btnAplicarSaldos.Enabled = False
            PanelControlSALDOS.Enabled = False
            PanelControlVALORES.Enabled = False
        Else
            btnAplicarSaldos.Enabled = True
            PanelControlSALDOS.Enabled = True
            PanelControlVALORES.Enabled = True
        End If
        ' Tests EditValue rather than Text; AndAlso keeps ToString from running on Nothing. With
        ' no value, RetencionGanancias keeps the previous entity's code, and the label below shows
        ' it again.
        If GridLookUpEditENTIDADES.EditValue IsNot Nothing AndAlso Not GridLookUpEditENTIDADES.EditValue.ToString.StartsWith("[") Then
            RetencionGanancias = DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "RG", CStr(GridLookUpEditENTIDADES.EditValue), False)
        End If
        lblRG.Text = "Ret.Gan. " & RetencionGanancias
        ' Only the exact code "SIN RETENC" changes the earnings flag here; any other code leaves
        ' KRN_Ganancias.RetieneGanancias as it was.
        If RetencionGanancias = "SIN RETENC" Then
            KRN_Ganancias.RetieneGanancias = False
        End If
    End Sub
    ''----------------------------------------------------------------------------------------------------------------------------
    ''CARGO LOS DATOS DEL COMBO CTACTE ITEMS GRILLA SALDOS
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableSALDOS(ByVal Refrescar As Boolean) As DataTable
        ''--------------------------------------------------------------------------------------------------        
        ''DEFINO COLUMNAS
        If Not Refrescar Then
            ' Columns are defined only on the first call. A second call with Refrescar False adds
            ' the same names again, and DataColumnCollection throws DuplicateNameException before
            ' the Try is reached. A first call with True clears a table that has no columns.
            tblSaldos.Columns.Add("ID_RS", Type.GetType("System.Int32"))
            tblSaldos.Columns.Add("NRO_OP", Type.GetType("System.Int32"))
            tblSaldos.Columns.Add("CONCEPTO", Type.GetType("System.String"))
            tblSaldos.Columns.Add("ID_CTACTE", Type.GetType("System.Int32"))
            tblSaldos.Columns.Add("FECHA_VENCIMIENTO", Type.GetType("System.DateTime"))
            tblSaldos.Columns.Add("FECHA_COMPROBANTE", Type.GetType("System.DateTime"))
            tblSaldos.Columns.Add("DETALLE", Type.GetType("System.String"))
            tblSaldos.Columns.Add("DEBE", Type.GetType("System.Double"))
            tblSaldos.Columns.Add("HABER", Type.GetType("System.Double"))
            tblSaldos.Columns.Add("CONTROL", Type.GetType("System.String"))
            tblSaldos.Columns.Add("N_B", Type.GetType("System.Boolean"))  ''AGREGO ESTA COLUMNA
            tblSaldos.Columns.Add("SALDO", Type.GetType("System.Double"))
        Else
            ''LIMPIO LA TABLA PARA AGREGAR LOS DATOS ACTUALIZADOS
            tblSaldos.Rows.Clear()
        End If
        ''PREPARO LA SENTENCIA  A OTORGAR AL ADAPTADOR
        Dim sqlconsulta1 As String
        ' A new order is matched by the number typed in txtNroOP, split by the N_B flag according
        ' to EnNegro. For example, text "125" with EnNegro True gives "... WHERE NRO_OP=125 and
        ' N_B = 1 ORDER BY SALDO DESC". CInt throws on non-numeric text outside the Try.
        If mbAddNewFlag Then
            If EnNegro Then
                sqlconsulta1 = "Select * from [VISTA OP-SALDOS] " & _
                   "WHERE NRO_OP=" & CInt(txtNroOP.Text) & " and N_B = 1 " & _
                   "ORDER BY SALDO DESC"
            Else
                sqlconsulta1 = "Select * from [VISTA OP-SALDOS] " & _
                   "WHERE NRO_OP=" & CInt(txtNroOP.Text) & " and N_B <> 1 " & _
                   "ORDER BY SALDO DESC"
            End If
        Else
            ' An existing order is matched by its ID through the @ID_OP parameter bound below to
            ' IdRegistroActual. Rows come largest SALDO first.
            sqlconsulta1 = "Select * from [VISTA OP-SALDOS] where ID_OP=@ID_OP ORDER BY SALDO DESC"
        End If
        ''ESTABLESCO CONEXION
        Dim cn1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        ''CREO EL DATAADAPTER 
        Dim da1 As New SqlClient.SqlDataAdapter(sqlconsulta1, cn1)
        If Not mbAddNewFlag Then da1.SelectCommand.Parameters.AddWithValue("@ID_OP", IdRegistroActual)
        ''CREO EL DATASET
        Dim ds1 As New DataSet("consulta")
        Try
            ''ABRO LA CONEXION          
            Try
                ' A failed open is reported. The State check below then skips loading, so the
                ' method returns the table as it stands, which is empty after a refresh clear.
                cn1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableSALDOS", CStr(Err.Number), ex.Message, True, False)
            End Try
            ''SI LA CONEXION ES EXITOSA ENTONCES
            If cn1.State = ConnectionState.Open Then
                ''LLENO EL DATASET DESDE EL ADAPTADOR
                Try
                    ' Fill on an already open connection leaves it open, so it is closed
                    ' explicitly. If Fill or a row copy throws, the inner Catch reports it and
                    ' Dispose below still runs.
                    da1.Fill(ds1, "consulta")
                    ''CIERRO LA CONEXION
                    cn1.Close()
                    ''RECORRO EL DATASET
                    Dim i As Integer
                    ' With zero result rows the upper bound is -1, so the loop body never runs and
                    ' the cleared table is returned empty.
                    For i = 0 To ds1.Tables("consulta").Rows.Count() - 1
                        ''CONSTRUYO LAS FILAS DESDE LA DEFINICION HECHA CON LA FUNCION ANTERIOR Y LOS VALORES ADQUIRIDOS
                        tblSaldos.Rows.Add(CreateRow("VISTA OP-SALDOS", ds1.Tables("consulta").Rows.Item(i)))
                    Next i
                Catch exsql As Exception
                    PROCESAR_ERROR("CreateDataTableSALDOS", CStr(Err.Number), exsql.Message, True, False)
                End Try
            End If
            ''DESTRUYO EL OBJETO DE LA CONEXION
            cn1.Dispose()
        Catch ex As Exception
            ' Err.Description is filled from the caught exception by the VB runtime. Err.Clear
            ' resets it so a later Err.Number does not carry this error.
            PROCESAR_ERROR("CreateDataTableSALDOS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returns the form-level table itself, the same instance on every call.
        Return tblSaldos
    End Function
    ''----------------------------------------------------------------------------------------------------------------------------
    ''CARGO LOS DATOS DEL COMBO VALORES
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableVALORES(ByVal Refrescar As Boolean) As DataTable
        ''--------------------------------------------------------------------------------------------------        
        ''DEFINO COLUMNAS
        If Not Refrescar Then
            ' Same first-call rule as the balance table. These columns cover cash, withholding
            ' (RET_) and cheque (CHQ_) values in one row shape.
            tblValores.Columns.Add("ID_RV", Type.GetType("System.Int32"))
            tblValores.Columns.Add("NRO_OP", Type.GetType("System.Int32"))
            tblValores.Columns.Add("ID_TPE", Type.GetType("System.Int32"))
            tblValores.Columns.Add("DESCRIPCION", Type.GetType("System.String"))
            tblValores.Columns.Add("CANTIDAD", Type.GetType("System.Double"))
            tblValores.Columns.Add("IMPORTE", Type.GetType("System.Double"))
            tblValores.Columns.Add("COTIZACION", Type.GetType("System.Double"))
            tblValores.Columns.Add("ID_MONEDA", Type.GetType("System.Int32"))
            tblValores.Columns.Add("FECHA", Type.GetType("System.DateTime"))
            tblValores.Columns.Add("ID_BC", Type.GetType("System.Int32"))
            tblValores.Columns.Add("TITULAR", Type.GetType("System.String"))
            tblValores.Columns.Add("ID_BP", Type.GetType("System.Int32"))
            tblValores.Columns.Add("NRO_TRAN", Type.GetType("System.Int32"))
            tblValores.Columns.Add("RET_TIPO", Type.GetType("System.String"))
            tblValores.Columns.Add("RET_NRO", Type.GetType("System.String"))
            tblValores.Columns.Add("RET_EMISOR", Type.GetType("System.String"))
            tblValores.Columns.Add("RET_FEC_EMISION", Type.GetType("System.DateTime"))
            tblValores.Columns.Add("RET_FEC_OPERACION", Type.GetType("System.DateTime"))
            tblValores.Columns.Add("RET_AUX", Type.GetType("System.String"))
            tblValores.Columns.Add("RET_BASE", Type.GetType("System.Double"))
            tblValores.Columns.Add("RET_ALICUOTA", Type.GetType("System.Double"))
            tblValores.Columns.Add("RET_IMPORTE", Type.GetType("System.Double"))
            tblValores.Columns.Add("RET_REFERENCIA", Type.GetType("System.String"))
            tblValores.Columns.Add("CHQ_ID", Type.GetType("System.Int32"))
            tblValores.Columns.Add("CHQ_NRO", Type.GetType("System.Double"))
            tblValores.Columns.Add("CHQ_EMISION", Type.GetType("System.DateTime"))
            tblValores.Columns.Add("CHQ_VTO", Type.GetType("System.DateTime"))
            tblValores.Columns.Add("CHQ_ENTREGADOA", Type.GetType("System.String"))
            tblValores.Columns.Add("CHQ_DIFERIDO_B", Type.GetType("System.Boolean"))
            tblValores.Columns.Add("ID_CH", Type.GetType("System.Int32"))
        Else
            ''LIMPIO LA TABLA PARA AGREGAR LOS DATOS ACTUALIZADOS
            tblValores.Rows.Clear()
        End If
        ''PREPARO LA SENTENCIA  A OTORGAR AL ADAPTADOR
        Dim sqlconsulta1 As String
        ' Unlike the balance query, a new order's values are not split by N_B. CInt(...).ToString
        ' normalizes the text, so " 0125" is sent as 125.
        If mbAddNewFlag Then
            sqlconsulta1 = "Select * from [VISTA OP-VALORES] " & _
               "WHERE NRO_OP=" & CInt(txtNroOP.Text).ToString
        Else
            sqlconsulta1 = "Select * from [VISTA OP-VALORES] where ID_OP=@ID_OP"
        End If
        ''ESTABLESCO CONEXION
        Dim cn1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        ''CREO EL DATAADAPTER 
        Dim da1 As New SqlClient.SqlDataAdapter(sqlconsulta1, cn1)
        If Not mbAddNewFlag Then da1.SelectCommand.Parameters.AddWithValue("@ID_OP", IdRegistroActual)
        ''CREO EL DATASET
        Dim ds1 As New DataSet("consulta")
        Try
            ''ABRO LA CONEXION          
            Try
                cn1.Open()
            Catch ex As Exception
                ' As in the balance load, a failed open leaves the state closed, so loading is
                ' skipped and the table is returned as it stands.
                PROCESAR_ERROR("CreateDataTableVALORES", CStr(Err.Number), ex.Message, True, False)
            End Try
            ''SI LA CONEXION ES EXITOSA ENTONCES
            If cn1.State = ConnectionState.Open Then
                ''LLENO EL DATASET DESDE EL ADAPTADOR
                Try
                    da1.Fill(ds1, "consulta")
                    ''CIERRO LA CONEXION
                    cn1.Close()
                    ''RECORRO EL DATASET
                    Dim i As Integer
                    For i = 0 To ds1.Tables("consulta").Rows.Count() - 1
                        ''CONSTRUYO LAS FILAS DESDE LA DEFINICION HECHA CON LA FUNCION ANTERIOR Y LOS VALORES ADQUIRIDOS
                        tblValores.Rows.Add(CreateRow("VISTA OP-VALORES", ds1.Tables("consulta").Rows.Item(i)))
                    Next i
                Catch exsql As Exception
                    PROCESAR_ERROR("CreateDataTableVALORES", CStr(Err.Number), exsql.Message, True, False)
                End Try
            End If
            ''DESTRUYO EL OBJETO DE LA CONEXION
            cn1.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableVALORES", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        ' The same tblValores instance is returned and later summed by ACTUALIZAR_SALDO_VALORES
        ' through GridViewValores.
        Return tblValores
    End Function
    ''----------------------------------------------------------------------------------------------------------------------------    
    ''CARGO LOS DATOS DEL COMBO TIPOS PAGO ENTIDAD
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableTPE(ByVal Refrescar As Boolean) As DataTable
        ''------------------------------------------------------------------------------------------------------------------
        ''VERIFICO SI NO ESTOY REFRESCANDO LOS DATOS DEL COMBO
        If Not Refrescar Then
            ''NO REFRESCO 
            ''DEFINO COLUMNAS CORRESPONDIENTES A LOS DATOS DEL COMBO
            tblTipopagoEntidad.Columns.Add("ID_TPE", Type.GetType("System.Int32"))
            ' Only ID_TPE and TPE are defined. CreateRow must produce rows matching these two
            ' columns for Rows.Add to accept them.
            tblTipopagoEntidad.Columns.Add("TPE", Type.GetType("System.String"))
        Else
            ''ESTOY REFRESCANDO ENTONCES LIMPIO LA TABLA PARA LLENAR CON DATOS ACTUALIZADOS
            tblTipopagoEntidad.Rows.Clear()
        End If
        ''PREPARO LA SENTENCIA  A OTORGAR AL ADAPTADOR        
        Dim sqlconsulta1 As String
        ' Both queries keep only types with RECIBO_B = 0. When EnNegro is set, the list is further
        ' narrowed to the single type named 'Efectivo'.
        If EnNegro Then
            sqlconsulta1 = "Select * from [TIPOS PAGO ENTIDAD] WHERE TPE='Efectivo' AND RECIBO_B = 0 " & _
                           "ORDER BY TPE"
        Else
            sqlconsulta1 = "Select * from [TIPOS PAGO ENTIDAD] WHERE RECIBO_B = 0 " & _
                           "ORDER BY TPE"
        End If
        Dim cn1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        ''CREO EL DATAADAPTER 
        Dim da1 As New SqlClient.SqlDataAdapter(sqlconsulta1, cn1)
        ''CREO EL DATASET
        Dim ds1 As New DataSet("consulta")
        Try
            ''ABRO LA CONEXION          
            Try
                cn1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTPE", CStr(Err.Number), ex.Message, True, False)
            End Try
            ''SI LA CONEXION ES EXITOSA ENTONCES
            If cn1.State = ConnectionState.Open Then
                ''LLENO EL DATASET DESDE EL ADAPTADOR
                Try
                    da1.Fill(ds1, "consulta")
                    ''CIERRO LA CONEXION
                    cn1.Close()
                    ''RECORRO EL DATASET
                    Dim i As Integer
                    For i = 0 To ds1.Tables("consulta").Rows.Count() - 1
                        ''CONSTRUYO LAS FILAS DESDE LA DEFINICION HECHA CON LA FUNCION ANTERIOR Y LOS VALORES ADQUIRIDOS
                        tblTipopagoEntidad.Rows.Add(CreateRow("TIPOS PAGO ENTIDAD", ds1.Tables("consulta").Rows.Item(i)))
                    Next i
                    ' Grid columns and binding are set up only on the first load. A refresh just
                    ' replaces rows in the already bound table, so AddField is not repeated and no
                    ' duplicate lookup columns appear.
                    If Not Refrescar Then
                        With Me.RepositoryItemGridLookUpEditTPE.View
                            ''DEFINO LAS COLUMNAS DEL OBJETO
                            Dim col1 As GridColumn = .Columns.AddField("ID_TPE")
                            ' The key column is added but hidden; only the TPE text is visible in
                            ' the dropdown.
                            col1.VisibleIndex = 0
                            col1.Visible = False
                            Dim col3 As GridColumn = .Columns.AddField("TPE")
                            With col3
                                .VisibleIndex = 1
                                .Caption = "Tipo de Pago"
                                .Width = 90
                                .OptionsColumn.AllowSize = False
                                .OptionsColumn.AllowMove = False
                                .OptionsColumn.AllowShowHide = False
                            End With
                        End With
                        ' The grid cell stores ID_TPE and displays TPE. The bracketed NullText
                        ' shows when the cell has no value.
                        With Me.RepositoryItemGridLookUpEditTPE
                            ''ESTABLEZCO LAS PROPIEDADES DEL OBJETO 
                            .DataSource = tblTipopagoEntidad
                            .NullText = "[Elija un Tipo]"
                            .ValueMember = "ID_TPE"
                            .DisplayMember = "TPE"
                        End With
                    End If
                Catch exsql As Exception
                    PROCESAR_ERROR("CreateDataTableTPE", CStr(Err.Number), exsql.Message, True, False)
                End Try
            End If
            ''DESTRUYO EL OBJETO DE LA CONEXION
            cn1.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableTPE", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblTipopagoEntidad
    End Function
    ''----------------------------------------------------------------------------------------------------------------------------    
    ''CARGO LOS DATOS DEL COMBO REPOSITORYITEM OPCIONES CTACTE SALDOS
    ''----------------------------------------------------------------------------------------------------------------------------    
    Public Function CreateDataTableCTACTE(ByVal Refrescar As Boolean) As DataTable
        ''--------------------------------------------------------------------------------------------------        
        If Not Refrescar Then
            ' ID_ENTIDAD is kept in each row so the rows can be tied to an entity even when the
            ' unfiltered query below is used.
            tblCtaCte.Columns.Add("ID_CTACTE", Type.GetType("System.Int32"))
            tblCtaCte.Columns.Add("REFERENCIA", Type.GetType("System.String"))
            tblCtaCte.Columns.Add("CONTROL", Type.GetType("System.String"))
            tblCtaCte.Columns.Add("ID_ENTIDAD", Type.GetType("System.Int32"))
        Else
            tblCtaCte.Rows.Clear()
        End If
        ''PREPARO LA SENTENCIA CORRESPONDIENTE A ESTE CONTROL
        Dim sqlconsulta1 As String
        ' With no entity text, references starting with FV are listed for every entity. With an
        ' entity, the parameterized query narrows them to that entity.
        If GridLookUpEditENTIDADES.Text = "" Then
            sqlconsulta1 = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] " & _
                             "WHERE (REFERENCIA LIKE N'FV%') ORDER BY REFERENCIA"
        Else
            sqlconsulta1 = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] " & _
                              "WHERE ID_ENTIDAD=@ID_ENTIDAD AND " & _
                             "(REFERENCIA LIKE N'FV%') ORDER BY REFERENCIA"
        End If

        Dim cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        ''CREO EL DATAADAPTER 
        Dim da As New SqlClient.SqlDataAdapter(sqlconsulta1, cn)
        If GridLookUpEditENTIDADES.Text <> "" Then
            ' Prefixing "0" turns a Nothing EditValue into "0" instead of an empty string. An ID
            ' of 37 is sent as the string "037", which SQL Server converts when comparing it with
            ' ID_ENTIDAD.
            Dim idEntidad As String = CStr("0" & GridLookUpEditENTIDADES.EditValue)
            da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", idEntidad)
        End If
        ''CREO EL DATASET
        Dim ds As New DataSet("consulta")
        Try
            ''ABRO LA CONEXION          
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCTACTE", CStr(Err.Number), ex.Message, True, False)
            End Try
            ''SI LA CONEXION ES EXITOSA ENTONCES
            If cn.State = ConnectionState.Open Then
                ''LLENO EL DATASET DESDE EL ADAPTADOR
                Try
                    da.Fill(ds, "consulta")
                    ''CIERRO LA CONEXION
                    cn.Close()
                    ''RECORRO EL DATASET
                    Dim i As Integer
                    For i = 0 To ds.Tables("consulta").Rows.Count() - 1
                        ''CONSTRUYO LAS FILAS DESDE LA DEFINICION HECHA CON LA FUNCION ANTERIOR Y LOS VALORES ADQUIRIDOS
                        tblCtaCte.Rows.Add(CreateRow("VISTA COMBOBOX CTACTE SALDOS", ds.Tables("consulta").Rows.Item(i)))
                    Next i
                    ' As with the payment-type lookup, dropdown columns and binding are set only
                    ' on the first load, and refreshes reuse the bound tblCtaCte.
                    If Not Refrescar Then
                        ''CONFIGURO EL OBJETO REPOSITORYITEMGRIDLOOKUPEDIT
                        With Me.RepositoryItemGridLookUpEditCTACTE.View
                            ''DEFINO LAS COLUMNAS DEL OBJETO
                            Dim col1 As GridColumn = .Columns.AddField("ID_CTACTE")
                            col1.VisibleIndex = 0
                            col1.Visible = False
                            Dim col3 As GridColumn = .Columns.AddField("REFERENCIA")
                            With col3
                                .VisibleIndex = 1
                                .Caption = "Comprobante"
                                .Width = 90
                                .OptionsColumn.AllowSize = False
                                .OptionsColumn.AllowMove = False
                                .OptionsColumn.AllowShowHide = False
                            End With
                        End With
                        With Me.RepositoryItemGridLookUpEditCTACTE
                            ''ESTABLEZCO LAS PROPIEDADES DEL OBJETO 
                            .DataSource = tblCtaCte
                            ' The bracketed NullText matches the "[" convention the entity checks
                            ' in this form rely on.
                            .NullText = "[Elija un Comprobante]"
                            .ValueMember = "ID_CTACTE"
                            .DisplayMember = "REFERENCIA"
                        End With
                    End If
                Catch exsql As Exception
                    PROCESAR_ERROR("CreateDataTableCTACTE", CStr(Err.Number), exsql.Message, True, False)
                End Try
            End If
            ''DESTRUYO EL OBJETO DE LA CONEXION
            cn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCTACTE", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCtaCte
    End Function

    Public Sub ACTUALIZAR_SALDO_VALORES()
        Dim total As Double = 0
        Try
            Dim i As Integer
            ' This guard only skips the loop when the table is empty. The For loop alone would
            ' already run zero times.
            If tblValores.Rows.Count - 1 >= 0 Then
                For i = 0 To tblValores.Rows.Count - 1
                    ' The row count comes from tblValores, but each value is read through the grid
                    ' view by row handle, so rows are taken in view order. For IMPORTE values 1500
                    ' and 250.75 the total is 1750.75. A DBNull IMPORTE makes CDbl throw.
                    total += CDbl(GridViewValores.GetDataRow(i).Item("IMPORTE"))
                Next
            End If
            ' CStr formats with the current culture, so the decimal separator follows system
            ' settings.
            txtTotalOP.Text = CStr(total)
        Catch ex As Exception
            ' Any failure is rethrown as a new Exception whose message holds the full original
            ' text. The original is not attached as InnerException.
            Throw New Exception("Actualizar Saldo valores error: " & ex.ToString)
        End Try
    End Sub

    Private Sub btnAplicarSaldos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicarSaldos.Click
        ' Same "[" or empty check as the entity handler, so nothing happens until a real entity is
        ' selected.
        If GridLookUpEditENTIDADES.Text.StartsWith("[") Then
            Exit Sub
        End If
        If GridLookUpEditENTIDADES.Text = "" Then
            Exit Sub
        End If
        ' Grids are cleared before the dialog opens. Balances are reloaded from the view with
        ' Refrescar True only after the dialog closes.
        BORRAR_GRILLAS()
        My.Forms.SaldosOP2.ShowDialog()
        ' Disposing the My.Forms default instance makes the next access to My.Forms.SaldosOP2
        ' create a fresh form.
        My.Forms.SaldosOP2.Dispose()
        CreateDataTableSALDOS(True)

        ' Withholdings are computed in order: provincial gross-income first, then earnings.
        ' ACTUALIZAR_SALDO runs last so it sees both results.
        If KRN_PadronWeb.RetieneIB = "P" Then
            Call CALCULA_RETENCION()
        End If

        If KRN_Ganancias.RetieneGanancias = "S" Then
            Call CALCULA_RETENCION_GANANCIAS()
        End If
        Call ACTUALIZAR_SALDO()
    End Sub
    Public Sub CALCULA_RETENCION()
        Dim CUIT As String
        ' This call is expected to load the chosen entity into mEntidad, whose Cuit is read on the
        ' next line.
        Call DEVOLUCION_DETALLE_ENTIDAD_CTACTE(CStr(GridLookUpEditENTIDADES.EditValue))
        ' Hyphens are stripped before the lookup, so "20-12345678-9" becomes "20123456789".
        CUIT = Replace(mEntidad.Cuit, "-", "")
        ' DoEvents before and after showing AvisoPadron lets the wait cursor and the modeless
        ' notice paint before the blocking lookup runs.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        My.Forms.AvisoPadron.Show()
        System.Windows.Forms.Application.DoEvents()
        Call KRN_PadronWeb.DEVOLVER_COEFICIENTES_PADRON(CUIT, "R")
        ' Holds the UI thread 400 ms so the notice stays visible before it is disposed.
        System.Threading.Thread.Sleep(400)
        My.Forms.AvisoPadron.Dispose()
        Me.Cursor = Cursors.Default
        ' A coefficient of -1 from the lookup is overwritten with 4 before the label is built, and
        ' that value stays in KRN_PadronWeb.CoefRetIB for later use.
        If KRN_PadronWeb.CoefRetIB = -1 Then
            KRN_PadronWeb.CoefRetIB = 4
        End If
        ' The label shows the coefficient after FORMATO_IMPORTE formatting, followed by a percent
        ' sign.
        Me.lblRetIIBB.Text = "Ret.II.BB.(" & FORMATO_IMPORTE(KRN_PadronWeb.CoefRetIB.ToString) & "%)"

    End Sub

End Class
