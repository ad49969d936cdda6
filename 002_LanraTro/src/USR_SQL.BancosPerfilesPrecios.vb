Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Partial Module USR_SQL

#Region "BANCOS"

    ''' <summary>
    ''' Rebuilds the current user's rows of [RPT CTACTE BANCOS] for one account and date range,
    ''' writing each movement with a running balance. Returns False as soon as the delete or any
    ''' insert fails, and any rows already inserted stay in place. Other errors are reported and
    ''' also return False.
    ''' </summary>
    Public Function GENERAR_RPT_CTACTE_BANCOS(ByVal NroCBU As String, ByVal Desde As String, ByVal Hasta As String) As Boolean
        Dim MiCnn As SqlConnection = Nothing
        Try
            Dim MiCmd As SqlCommand
            Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
            MiCnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiCmd = New SqlCommand
            MiCnn.Open()
            ' Both date bounds are inclusive and are bound as strings, so the server's date format
            ' decides how they are read. Ordering by FECHA_MOV makes the running balance below
            ' follow time.
            MiCmd = New SqlCommand("select * from [VISTA CTACTE BANCOS] where NRO_CBU=@NroCBU and FECHA_MOV >=@Desde and FECHA_MOV <=@Hasta order by FECHA_MOV", MiCnn)
            MiCmd.Parameters.AddWithValue("@NroCBU", If(NroCBU, ""))
            MiCmd.Parameters.AddWithValue("@Desde", If(Desde, ""))
            MiCmd.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
            Dim MiResultado As SqlDataReader = MiCmd.ExecuteReader()
            ' The report table is shared by all users and split by ID_USUARIO, which is looked up
            ' from the active user's alias.
            Dim IdUsuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
            ' Clearing this user's earlier rows first stops reruns from adding duplicates, and
            ' other users' rows are not touched. The delete goes through EJECUTAR_SQL on its own
            ' connection, so the reader still open on MiCnn does not block it.
            If Not EJECUTAR_SQL("DELETE FROM [RPT CTACTE BANCOS] WHERE ID_USUARIO=" & IdUsuario) Then Return False
            Dim Sql As String
            ' When the range has no movements, one placeholder row is written so the report still
            ' shows the account.
            If Not MiResultado.HasRows Then
                ' Fills the shared mEntidadBancaria with the bank name, account type and bank id
                ' for this CBU. If the account is not found, the previous values remain and go
                ' into the placeholder row.
                DEVOLUCION_DETALLE_BANCOS_PROPIOS(NroCBU)
                ' The placeholder row is dated Desde, has the concept "(Sin Movimientos)" and zero
                ' amounts. Single quotes in text are doubled so they cannot end the SQL literal
                ' early.
                Sql = "insert into [RPT CTACTE BANCOS] (FECHA_MOV,BANCO,TCB,NRO_CBU,CONCEPTO,INGRESO,EGRESO,SALDO,MONEDA,COTIZACION,ID_USUARIO,ID_BANCO,OBSERVACIONES) values ('" & SIS_FuncionesGenerales.FORMATO_FECHA(Desde) & "','" & Replace(USR_VariablesGlobalesProyecto.mEntidadBancaria.Banco, "'", "''") & "','" & Replace(USR_VariablesGlobalesProyecto.mEntidadBancaria.TipoCuenta, "'", "''") & "','" & Replace(NroCBU, "'", "''") & "','(Sin Movimientos)'," & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ",''," & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & "," & IdUsuario & "," & USR_VariablesGlobalesProyecto.mEntidadBancaria.IdBanco & ",'')"
                If Not EJECUTAR_SQL(Sql) Then Return False
            Else
                ' The balance starts at zero at Desde, so SALDO is cumulative within the range
                ' only. For example, +100 in and 30 out, followed by 50 out, gives balances of 70
                ' and then 20.
                Dim KSaldo As Double = 0
                Dim Moneda As String
                While MiResultado.Read
                    KSaldo = KSaldo + CDbl(MiResultado("INGRESO"))
                    KSaldo = KSaldo - CDbl(MiResultado("EGRESO"))
                    ' Each row runs its own currency-name lookup by ID_MONEDA, and an unknown
                    ' currency gives "...".
                    Moneda = DEVOLUCION_PRIMARIA("MONEDAS", "ID_MONEDA", "NOMBRE", MiResultado("ID_MONEDA"), False)
                    ' BANCO is stored as bank and locality joined by " - ". NRO_CBU is always the
                    ' requested number.
                    Sql = "insert into [RPT CTACTE BANCOS] (FECHA_MOV,BANCO,TCB,NRO_CBU,CONCEPTO,INGRESO,EGRESO,SALDO,MONEDA,COTIZACION,ID_USUARIO,ID_BANCO,OBSERVACIONES) values ('" & SIS_FuncionesGenerales.FORMATO_FECHA(MiResultado("FECHA_MOV")) & "','" & Replace(MiResultado("BANCO").ToString, "'", "''") & " - " & Replace(MiResultado("LOCALIDAD_COMPLETA").ToString, "'", "''") & "','" & Replace(MiResultado("TCB").ToString, "'", "''") & "','" & Replace(NroCBU, "'", "''") & "','" & Replace(MiResultado("CONCEPTO").ToString, "'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(MiResultado("INGRESO")) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(MiResultado("EGRESO")) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(KSaldo) & ",'" & Replace(Moneda, "'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(MiResultado("COTIZACION")) & "," & IdUsuario & "," & MiResultado("ID_BANCO") & ",'" & Replace(MiResultado("OBSERVACIONES").ToString, "'", "''") & "')"
                    If Not EJECUTAR_SQL(Sql) Then Return False
                End While
            End If
            Funciones = Nothing
            Return True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("GENERAR_RPT_CTACTE_BANCOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Closing the connection in Finally also covers the early Return False paths inside
            ' the loop.
            If MiCnn IsNot Nothing Then MiCnn.Close()
        End Try
    End Function

#End Region

#Region "PERFILES"

    ''' <summary>
    ''' Copies the full bank name with locality, the account type and the bank id of one own account
    ''' into the shared mEntidadBancaria. Returns True whenever the query runs, even if no row
    ''' matches, and returns False after reporting an error.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_BANCOS_PROPIOS(ByVal NroCBU As String) As Boolean
        Dim MiCnn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim NewParam As Boolean
        Dim MiDataSet As New DataSet
        Try
            Dim MifuenteDatos As String = "Select * from [VISTA BANCO-CUENTA-PROPIAS] where [NRO_CBU]=@NroCBU"
            Dim MiAdaptador As New SqlDataAdapter(MifuenteDatos, MiCnn)
            MiAdaptador.SelectCommand.Parameters.AddWithValue("@NroCBU", If(NroCBU, ""))
            MiAdaptador.Fill(MiDataSet)
            Dim MiTabla As DataTable = MiDataSet.Tables(0)
            If MiTabla.Rows.Count > 0 Then
                USR_VariablesGlobalesProyecto.mEntidadBancaria.Banco = MiTabla.Rows(0)("BANCO_COMPLETO").ToString & " - " & MiTabla.Rows(0)("LOCALIDAD_COMPLETA").ToString
                USR_VariablesGlobalesProyecto.mEntidadBancaria.TipoCuenta = MiTabla.Rows(0)("TCB").ToString
                USR_VariablesGlobalesProyecto.mEntidadBancaria.IdBanco = MiTabla.Rows(0)("ID_BANCO").ToString
            End If
            MiTabla = Nothing
            MiDataSet = Nothing
            MiAdaptador = Nothing
            MiCnn.Close()
            MiCnn = Nothing
            NewParam = True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_DETALLE_BANCOS_PROPIOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
        Return NewParam
    End Function

    ''' <summary>
    ''' Adds to profile IdPerfil every [ARBOL PERMISOS] tag that SUPERVISOR has and IdPerfil lacks,
    ''' each with CHECK_B=0, so new permissions start unchecked. Existing rows are never changed, so
    ''' a repeated call adds nothing.
    ''' </summary>
    Public Function SINCRONIZAR_PERFIL(ByVal IdPerfil As String) As Boolean
        Dim MiCnn As SqlConnection = Nothing
        Dim MiCnnAux As SqlConnection = Nothing
        Try
            Dim MiCmd As SqlCommand
            Dim IdPerfilSupervisor As String = DEVOLUCION_PRIMARIA("PERFILES USUARIOS", "PERFIL", "ID_PERFIL", "SUPERVISOR", True)
            MiCnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiCmd = New SqlCommand
            MiCnn.Open()
            MiCmd = New SqlCommand("Select * from [ARBOL PERMISOS] where ID_PERFIL=@IdPerfilSupervisor", MiCnn)
            MiCmd.Parameters.AddWithValue("@IdPerfilSupervisor", If(IdPerfilSupervisor, ""))
            Dim MiResultado As SqlDataReader = MiCmd.ExecuteReader()
            If MiResultado.HasRows Then
                ' A second connection is needed because MiCnn is busy with the open reader.
                ' Without multiple active result sets, a connection cannot run another command
                ' while its reader is open.
                MiCnnAux = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                MiCnnAux.Open()
                While MiResultado.Read
                    Dim Tag As String = MiResultado("TAG").ToString
                    Dim CmdExiste As New SqlCommand("Select COUNT(*) from [ARBOL PERMISOS] where ID_PERFIL=@IdPerfil and TAG=@Tag", MiCnnAux)
                    CmdExiste.Parameters.AddWithValue("@IdPerfil", If(IdPerfil, ""))
                    CmdExiste.Parameters.AddWithValue("@Tag", Tag)
                    ' This per-tag existence check is what keeps duplicate tag rows out of the
                    ' profile.
                    If CInt(CmdExiste.ExecuteScalar()) < 1 Then
                        Dim CmdAlta As New SqlCommand("insert into [ARBOL PERMISOS] (ID_PERFIL,TAG,CHECK_B) values (@IdPerfil,@Tag,0)", MiCnnAux)
                        CmdAlta.Parameters.AddWithValue("@IdPerfil", If(IdPerfil, ""))
                        CmdAlta.Parameters.AddWithValue("@Tag", Tag)
                        CmdAlta.ExecuteNonQuery()
                    End If
                End While
            End If
            Return True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("SINCRONIZAR_PERFIL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If MiCnnAux IsNot Nothing Then MiCnnAux.Close()
            If MiCnn IsNot Nothing Then MiCnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Calls SINCRONIZAR_PERFIL for every profile except SUPERVISOR, so each one gains the
    ''' supervisor's missing tags unchecked.
    ''' </summary>
    Public Function SINCRONIZAR_PERFILES() As Boolean
        Dim MiCnn As SqlConnection = Nothing
        Try
            Dim MiCmd As SqlCommand
            Dim IdPerfilSupervisor As String = DEVOLUCION_PRIMARIA("PERFILES USUARIOS", "PERFIL", "ID_PERFIL", "SUPERVISOR", True)
            MiCnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiCmd = New SqlCommand
            MiCnn.Open()
            MiCmd = New SqlCommand("Select * from [PERFILES USUARIOS] where ID_PERFIL <> @IdPerfilSupervisor", MiCnn)
            MiCmd.Parameters.AddWithValue("@IdPerfilSupervisor", If(IdPerfilSupervisor, ""))
            Dim MiResultado As SqlDataReader = MiCmd.ExecuteReader()
            If MiResultado.HasRows Then
                While MiResultado.Read
                    ' The result of each call is ignored. A profile that fails is reported inside
                    ' SINCRONIZAR_PERFIL, the loop continues, and this function still returns
                    ' True.
                    SINCRONIZAR_PERFIL(MiResultado("ID_PERFIL"))
                End While
            End If
            Return True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("SINCRONIZAR_PERFILES", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If MiCnn IsNot Nothing Then MiCnn.Close()
        End Try
    End Function
#End Region

#Region "CHEQUES"


#End Region

#Region "CLIENTES Y PROVEEDORES"

    ''' <summary>
    ''' Lists other entities that already use this CUIT. The text starts with two line breaks, has
    ''' one line per match and ends with one more line break, so with no match it is just three line
    ''' breaks. "?" means an error occurred.
    ''' </summary>
    Public Function CONTROL_CUIT_ENTIDAD_REPETIDO(ByVal CUIT As String, Optional ByVal IdEntidad As String = "") As String

        Dim MiCnn As SqlConnection = Nothing
        Try
            Dim MiCmd As SqlCommand
            Dim Mc As String = vbCrLf & vbCrLf
            MiCnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiCmd = New SqlCommand
            MiCnn.Open()
            ' Without IdEntidad, every entity with this CUIT is listed. With IdEntidad, that
            ' entity itself is excluded, so editing a record does not flag its own CUIT.
            If IdEntidad = "" Then
                MiCmd = New SqlCommand("Select NRO_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [ENTIDADES] where CUIT=@CUIT", MiCnn)
            Else
                MiCmd = New SqlCommand("Select ID_ENTIDAD,NRO_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [ENTIDADES] where CUIT=@CUIT and ID_ENTIDAD <> @IdEntidad", MiCnn)
                MiCmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            MiCmd.Parameters.AddWithValue("@CUIT", If(CUIT, ""))
            Dim MiResultado As SqlDataReader = MiCmd.ExecuteReader()
            While MiResultado.Read

                ' Only TIPO_ENTIDAD exactly "Proveedor" gets the PO prefix, and any other value is
                ' labelled CL. For example, supplier 15 named Acme gives "(PO 15) Acme".
                If MiResultado("TIPO_ENTIDAD") = "Proveedor" Then
                    Mc = Mc & "(PO " & MiResultado("NRO_ENTIDAD") & ") " & MiResultado("ENTIDAD") & vbCrLf
                Else
                    Mc = Mc & "(CL " & MiResultado("NRO_ENTIDAD") & ") " & MiResultado("ENTIDAD") & vbCrLf
                End If
            End While
            MiResultado.Close()
            Mc = Mc & vbCrLf
            Return Mc
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CONTROL_CUIT_ENTIDAD_REPETIDO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return "?"
        Finally
            If MiCnn IsNot Nothing Then MiCnn.Close()
        End Try
    End Function


#End Region

#Region "LISTAS DE PRECIOS"

    ''' <summary>
    ''' Adds the margin percentage to the cost: a cost of 200 with MARGEN_UTILIDAD 25 gives 200 + 50
    ''' = 250. Both values come back as text and are converted to Double. There is no Try here, so a
    ''' conversion error reaches the caller.
    ''' </summary>
    Public Function CALCULAR_PRECIO_SUGERIDO(ByVal IdArticulo As String) As Double
        Dim PrecioCosto As Double = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,PRECIO_COSTO from [ARTICULOS] where ID_ARTICULO=" & IdArticulo, "PRECIO_COSTO")
        Dim Margen As Double = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,MARGEN_UTILIDAD from [ARTICULOS] where ID_ARTICULO=" & IdArticulo, "MARGEN_UTILIDAD")
        Dim Importe As Double = PrecioCosto + (PrecioCosto * (Margen / 100))
        Return Importe
    End Function
    ''' <summary>
    ''' Sets PRECIO_VENTA of each article on price list IdLP to its CALCULAR_PRECIO_SUGERIDO value.
    ''' Updates run one at a time without a transaction, so the first failure returns False and
    ''' articles already updated keep their new price.
    ''' </summary>
    Public Function ACTUALIZAR_PRECIOS_VENTA_SEGUN_LISTA(ByVal IdLP As String) As Boolean
        Dim MiCnn As SqlConnection = Nothing
        Try
            Dim MiCmd As SqlCommand
            MiCnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiCmd = New SqlCommand
            MiCnn.Open()
            MiCmd = New SqlCommand("Select * from [ARTICULOS] where ID_LP=@IdLP", MiCnn)
            MiCmd.Parameters.AddWithValue("@IdLP", If(IdLP, ""))
            Dim MiResultado As SqlDataReader = MiCmd.ExecuteReader()
            If MiResultado.HasRows Then
                While MiResultado.Read
                    If Not EJECUTAR_SQL("update [ARTICULOS] set PRECIO_VENTA='" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CALCULAR_PRECIO_SUGERIDO(MiResultado("ID_ARTICULO"))) & "' WHERE ID_ARTICULO=" & MiResultado("ID_ARTICULO")) Then Return False
                End While
            End If
            Return True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("ACTUALIZAR_PRECIOS_VENTA_SEGUN_LISTA", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If MiCnn IsNot Nothing Then MiCnn.Close()
        End Try
    End Function

#End Region

#Region "PRESUPUESTOS"

    ''' <summary>
    ''' Loads one article into the shared mItemVenta for a document line, picking a price list,
    ''' applying its discount and, when ConIva is set, adding VAT. Returns True whenever the query
    ''' runs, even if the article is missing and mItemVenta is left unchanged.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_ITEM_COMPROBANTES(ByVal IdEntidad As String, ByVal IdArticulo As String, ByVal ConIva As Boolean) As Boolean
        Dim MiCnn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim NewParam As Boolean
        Dim MiDataSet As New DataSet
        Try
            Dim MifuenteDatos As String = "Select ID_ARTICULO,CODIGO,ARTICULO,CODIGO,DESCRIPCION,TI,PRECIO_VENTA,PRECIO_COSTO,RUBRO,ID_UT,UNIDADES from [VISTA ARTICULOS] where [ID_ARTICULO]=@IdArticulo"
            Dim MiAdaptador As New SqlDataAdapter(MifuenteDatos, MiCnn)
            MiAdaptador.SelectCommand.Parameters.AddWithValue("@IdArticulo", If(IdArticulo, ""))
            MiAdaptador.Fill(MiDataSet)
            Dim MiTabla As DataTable = MiDataSet.Tables(0)
            If MiTabla.Rows.Count > 0 Then
                Dim IdLP As String
                ' IdEntidad must be numeric, or CDbl throws and the catch returns False. Entity 0
                ' uses list 1. With the line form open for a customer, budgets use the entity's
                ' own list and other documents use the list chosen on the form. All other cases
                ' use list 1.
                If CDbl(IdEntidad) = 0 Then
                    IdLP = 1
                ElseIf SIS_FuncionesGenerales.EstaAbierto(ComprobantesItem) And Not (USR_VariablesGlobalesProyecto.EsProveedor) Then
                    If SIS_FuncionesGenerales.EstaAbierto(Presupuestos) Then
                        IdLP = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ID_LP from [ENTIDADES] where ID_ENTIDAD=" & IdEntidad, "ID_LP")
                    Else
                        IdLP = ComprobantesItem.GridLookUpEditLP.EditValue
                    End If
                Else
                    IdLP = 1
                End If
                ' DESCUENTO is a percentage turned into a fraction, so 10 becomes 0.1.
                Dim LPPorc As Double = DEVOLUCION_PRIMARIA_SQL("Select ID_LP,DESCUENTO from [LISTA PRECIOS] where ID_LP=" & IdLP, "DESCUENTO") / 100
                USR_VariablesGlobalesProyecto.mItemVenta.Codigo = MiTabla.Rows(0)("CODIGO").ToString
                USR_VariablesGlobalesProyecto.mItemVenta.Articulo = MiTabla.Rows(0)("ARTICULO").ToString
                USR_VariablesGlobalesProyecto.mItemVenta.Descripcion = MiTabla.Rows(0)("DESCRIPCION").ToString
                USR_VariablesGlobalesProyecto.mItemVenta.Rubro = MiTabla.Rows(0)("RUBRO").ToString
                ' An article without a unit type falls back to type "1" with 0 units.
                If IsDBNull(MiTabla.Rows(0)("ID_UT")) Then
                    USR_VariablesGlobalesProyecto.mItemVenta.IdUT = "1"
                    USR_VariablesGlobalesProyecto.mItemVenta.CantUnidades = 0
                Else
                    USR_VariablesGlobalesProyecto.mItemVenta.IdUT = MiTabla.Rows(0)("ID_UT").ToString
                    USR_VariablesGlobalesProyecto.mItemVenta.CantUnidades = MiTabla.Rows(0)("UNIDADES").ToString
                End If
                ' When EnNegro is set, the VAT rate is 0, so the ConIva branches below add
                ' nothing.
                If Not USR_VariablesGlobalesProyecto.EnNegro Then
                    USR_VariablesGlobalesProyecto.mItemVenta.PorcIva = MiTabla.Rows(0)("TI").ToString
                Else
                    USR_VariablesGlobalesProyecto.mItemVenta.PorcIva = 0
                End If
                Dim PrCosto As Double = MiTabla.Rows(0)("PRECIO_COSTO")
                USR_VariablesGlobalesProyecto.mItemVenta.PCosto = PrCosto
                Dim PrVenta As Double = MiTabla.Rows(0)("PRECIO_VENTA")
                ' Customers get the sale price minus the list discount, then plus VAT: 100 with
                ' 10% off and 21% VAT gives 90, then 108.9. Suppliers get the cost, and with
                ' ConIva the VAT is added to both PUnitario and PCosto.
                If ConIva Then
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        USR_VariablesGlobalesProyecto.mItemVenta.PUnitario = PrCosto + PrCosto * USR_VariablesGlobalesProyecto.mItemVenta.PorcIva / 100
                        USR_VariablesGlobalesProyecto.mItemVenta.PCosto = PrCosto + PrCosto * USR_VariablesGlobalesProyecto.mItemVenta.PorcIva / 100
                    Else
                        PrVenta = PrVenta - (PrVenta * LPPorc)
                        PrVenta = PrVenta + PrVenta * USR_VariablesGlobalesProyecto.mItemVenta.PorcIva / 100
                        USR_VariablesGlobalesProyecto.mItemVenta.PUnitario = PrVenta
                    End If

                Else
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        USR_VariablesGlobalesProyecto.mItemVenta.PUnitario = PrCosto
                    Else
                        PrVenta = PrVenta - (PrVenta * LPPorc)
                        USR_VariablesGlobalesProyecto.mItemVenta.PUnitario = PrVenta
                    End If
                End If
            End If
            MiTabla = Nothing
            MiDataSet = Nothing
            MiAdaptador = Nothing
            MiCnn.Close()
            MiCnn = Nothing
            NewParam = True
        Catch

            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_DETALLE_ITEM_COMPROBANTES", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

        Return NewParam
    End Function

#End Region
End Module
