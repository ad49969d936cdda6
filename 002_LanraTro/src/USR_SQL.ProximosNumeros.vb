' Reads the last issued document numbers, account balances and entity details from the SQL Server
' database named by CadenaConexionSQLWindows, and each function opens its own connection for a
' single query. The six DEVOLUCION_PROXIMO functions take the number from one chosen row and add
' one. When no such row exists they fall back to CONTROL_CLAVE. The balance functions sum DEBE and
' HABER as absolute values with a sign set by the side of the account, and the entity lookups copy
' one row of [VISTA ENTIDADES] into mEntidad. Every function reports failures through
' PROCESAR_ERROR instead of throwing, so callers get a fallback value rather than an exception.
Imports System.Data.SqlClient
Partial Module USR_SQL


    ''' <summary>
    ''' Next receipt number for rows of [RECIBOS] whose N_B is not 1. Rows with N_B = 1 form the
    ''' separate sequence read by DEVOLUCION_PROXIMO_SP. The row used is the one with the highest
    ''' ID_REC, not the highest NRO_REC, so whatever NRO_REC that row carries drives the result.
    ''' Example: that row has NRO_REC 154, so 155 is returned. On an exception the function value is
    ''' never set, and the caller gets the Integer default 0.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_RECIBO() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0

        Try
            ' Rows whose N_B is NULL satisfy neither N_B <> 1 here nor N_B = 1 in
            ' DEVOLUCION_PROXIMO_SP, so they count in neither sequence.
            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_REC,NRO_REC,N_B FROM [RECIBOS] where N_B <> 1 ORDER BY ID_REC DESC", Conn)
            ' Fill opens the closed connection itself and closes it again when done, so no
            ' explicit Open is needed.
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO_REC")
            Else
                ' For an empty sequence, subtracting one here cancels the +1 below, so the first
                ' number is exactly what CONTROL_CLAVE returns for NRO_REC; for example, 1 yields
                ' 1.
                Ultimo = CONTROL_CLAVE("NRO_REC", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_RECIBO = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_RECIBO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Unlike the receipt query, this one picks the row with the highest NRO itself and ignores
    ''' rows with NRO of zero or less. Example: numbers 12, 40 and 0 give 41.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_PRESUPUESTO() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0
        Try

            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_PRE,NRO FROM [PRE] WHERE NRO > 0 ORDER BY NRO DESC", Conn)
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO")
            Else
                Ultimo = CONTROL_CLAVE("NRO_PRE", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_PRESUPUESTO = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_PRESUPUESTO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    Function DEVOLUCION_PROXIMO_REMITO() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0
        Try

            ' No filter applies here: every row of [REM] counts, and the row with the highest
            ' ID_REM supplies NRO.
            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_REM,NRO FROM [REM] ORDER BY ID_REM DESC", Conn)
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO")
            Else
                Ultimo = CONTROL_CLAVE("NRO_REM", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_REMITO = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_REMITO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Same steps as DEVOLUCION_PROXIMO_RECIBO, but over the [RECIBOS] rows with N_B = 1, and the
    ''' starting value for an empty set comes from the NRO_SP key.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_SP() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0

        Try
            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_REC,NRO_REC,N_B FROM [RECIBOS] where N_B=1 ORDER BY ID_REC DESC", Conn)
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO_REC")
            Else
                Ultimo = CONTROL_CLAVE("NRO_SP", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_SP = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_SP", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Same pattern on table [OP]: rows with N_B = 1, the row with the highest ID_OP, and the
    ''' starting value from NRO_NP.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_NP() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0

        Try
            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_OP,NRO_OP,N_B FROM [OP] where N_B=1 ORDER BY ID_OP DESC", Conn)
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO_OP")
            Else
                Ultimo = CONTROL_CLAVE("NRO_NP", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_NP = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_NP", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Counterpart of DEVOLUCION_PROXIMO_NP over [OP] rows with N_B not 1, starting from the NRO_OP
    ''' key when none exist. Both functions read the NRO_OP column, so the two sequences share a
    ''' column but not rows.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_OP() As Integer
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim Ultimo As Integer = 0

        Try
            adaptador = New SqlDataAdapter("SELECT TOP 1 ID_OP,NRO_OP FROM [OP] where N_B <> 1 ORDER BY ID_OP DESC", Conn)
            adaptador.Fill(ds)
            dt = ds.Tables(0)
            If dt.Rows.Count > 0 Then
                Ultimo = dt.Rows(0).Item("NRO_OP")
            Else
                Ultimo = CONTROL_CLAVE("NRO_OP", "N") - 1
            End If

            dt = Nothing
            ds = Nothing
            adaptador = Nothing

            Conn.Close()
            Conn = Nothing
            DEVOLUCION_PROXIMO_OP = (Ultimo + 1)

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_OP", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Balance of one entity's [CTACTE] rows that carry the given CONTROL value. Math.Abs drops the
    ''' signs stored in DEBE and HABER, and Proveedor sets the sign instead: a client balance is
    ''' DEBE minus HABER, and a provider balance is the reverse. Example: DEBE 100 and HABER 30 give
    ''' 70 for a client and -70 for a provider. No matching rows give 0, and any failure gives -1.
    ''' </summary>
    Function DEVOLVER_SALDO_CTACTE(ByVal IdEntidad As String, ByVal Control As String, ByVal Proveedor As Boolean) As Double
        Dim Conn As SqlConnection
        Dim Query As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim Saldo As Double

        Try
            Conn = New SqlConnection(CadenaConexionSQLWindows)
            Query = New SqlClient.SqlCommand()
            Conn.Open()

            Query = New SqlClient.SqlCommand("SELECT ID_CTACTE,DEBE,HABER,CONTROL from [CTACTE] WHERE ID_ENTIDAD=@IdEntidad and CONTROL=@Control", Conn)
            Query.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            Query.Parameters.AddWithValue("@Control", Control)

            Dr = Query.ExecuteReader
            While Dr.Read
                ' Proveedor is the same for every row, so the whole total takes one sign.
                If Proveedor Then
                    Saldo -= Math.Abs(Dr("DEBE"))
                    Saldo += Math.Abs(Dr("HABER"))
                Else
                    Saldo += Math.Abs(Dr("DEBE"))
                    Saldo -= Math.Abs(Dr("HABER"))
                End If

            End While
            Conn.Close()

            DEVOLVER_SALDO_CTACTE = Saldo

        Catch ex As Exception
            ' The connection is closed here because an error after Open would otherwise leave it
            ' open; callers then see -1.
            If Conn IsNot Nothing Then Conn.Close()
            Call PROCESAR_ERROR("DEVOLVER_SALDO_CTACTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            DEVOLVER_SALDO_CTACTE = -1
        End Try
    End Function

    ''' <summary>
    ''' Total overdue amount owed by clients. It covers rows of [VISTA SALDOS PENDIENTES] that are
    ''' due on or before the cutoff date, not settled, not from providers, and whose REF_CTACTE does
    ''' not start with RC or OP. Each row adds DEBE minus HABER, both as absolute values, and all
    ''' clients are summed together into one figure; failure gives -1.
    ''' </summary>
    Function DEVOLVER_SALDOS_CLIENTES_VENCIDOS() As Double
        Dim Conn As SqlConnection
        Dim Query As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim Saldo As Double
        Dim mFuncion As KRN_FuncionesGenerales.FuncionesGenerales

        Try
            Conn = New SqlConnection(CadenaConexionSQLWindows)
            Query = New SqlClient.SqlCommand()
            Conn.Open()

            mFuncion = New KRN_FuncionesGenerales.FuncionesGenerales
            ' The cutoff is the value of DEVOLVER_FECHA_SERVER(False), formatted by FORMATO_FECHA
            ' and written into the SQL text. The ORDER BY does not change the summed total.
            Query = New SqlClient.SqlCommand("Select ID_CTACTE,ENTIDAD,REF_CTACTE,FECHA_VENCIMIENTO,DEBE,HABER,SALDADO_B," _
                                             & "PROVEEDOR_B from [VISTA SALDOS PENDIENTES] WHERE FECHA_VENCIMIENTO <='" _
                                             & FORMATO_FECHA(mFuncion.DEVOLVER_FECHA_SERVER(False)) & "' AND (NOT (REF_CTACTE LIKE N'RC%') AND NOT (REF_CTACTE LIKE N'OP%') AND SALDADO_B <> 1 AND PROVEEDOR_B <> 1) order by ENTIDAD,ID_CTACTE", Conn)

            mFuncion = Nothing
            Dr = Query.ExecuteReader
            While Dr.Read
                Saldo += Math.Abs(Dr("DEBE"))
                Saldo -= Math.Abs(Dr("HABER"))

            End While
            Conn.Close()

            DEVOLVER_SALDOS_CLIENTES_VENCIDOS = Saldo

        Catch ex As Exception
            If Conn IsNot Nothing Then Conn.Close()
            Call PROCESAR_ERROR("DEVOLVER_SALDOS_CLIENTES_VENCIDOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            DEVOLVER_SALDOS_CLIENTES_VENCIDOS = -1
        End Try
    End Function

    ''' <summary>What the entity lookups leave in mEntidad when no row matches: every text empty.</summary>
    Private ReadOnly ENTIDAD_VACIA As New Entidad With {.NombreEntidad = "", .Direccion = "", .Localidad = "", .CatIva = "", .Cuit = "", .Dni = "", .TipoEntidad = "", .Provincia = "", .ClaseEntidad = "", .IB = ""}

    ''' <summary>
    ''' Fills only NombreEntidad, Direccion, Localidad, CatIva and Cuit of mEntidad from the
    ''' matching row. The other fields keep whatever an earlier lookup left there, except when no
    ''' row matches. Returns True on a match, and False when nothing matches or on failure.
    ''' </summary>
    Function DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(ByVal IdEntidad As String) As Boolean
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable

        Try
            Dim Sql As String = "Select * from [VISTA ENTIDADES] where [ID_ENTIDAD]=@IdEntidad"

            adaptador = New SqlDataAdapter(Sql, Conn)
            adaptador.SelectCommand.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            adaptador.Fill(ds)

            DT = DS.Tables(0)

            ' When no row matches, mEntidad is cleared and the function returns False.
            If DT.Rows.Count > 0 Then
                mEntidad.NombreEntidad = DT.Rows(0).Item("ENTIDAD").ToString
                mEntidad.Direccion = DT.Rows(0).Item("DIRECCION").ToString
                ' Localidad joins three columns. For example, COD_POSTAL 1234, LOCALIDAD Town and
                ' PROVINCIA Region give "( 1234) Town, Region".
                mEntidad.Localidad = "( " & DT.Rows(0).Item("COD_POSTAL").ToString & ") " & DT.Rows(0).Item("LOCALIDAD").ToString & ", " & DT.Rows(0).Item("PROVINCIA").ToString
                mEntidad.CatIva = DT.Rows(0).Item("COND_IVA").ToString
                mEntidad.Cuit = DT.Rows(0).Item("CUIT").ToString
            Else
                mEntidad = ENTIDAD_VACIA
                Return False
            End If

            DT = Nothing
            ds = Nothing
            adaptador = Nothing


            Conn.Close()
            Conn = Nothing

            DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR = True

        Catch ex As Exception
            Call PROCESAR_ERROR("DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR", Err.Number, Err.Description, True, False)
            Err.Clear()
            DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR = False
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR, but it fills all ten text fields of
    ''' mEntidad, so after a True result no value from an earlier entity remains.
    ''' </summary>
    Function DEVOLUCION_DETALLE_ENTIDAD_CTACTE(ByVal IdEntidad As String) As Boolean
        Dim Conn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As DataTable

        Try
            Dim Sql As String = "Select ID_ENTIDAD,ENTIDAD,DIRECCION,CUIT,COD_POSTAL,LOCALIDAD,PROVINCIA,COND_IVA,TIPO_ENTIDAD,CLASE_ENTIDAD,IB,DNI from [VISTA ENTIDADES] where [ID_ENTIDAD]=@IdEntidad"

            adaptador = New SqlDataAdapter(Sql, Conn)
            adaptador.SelectCommand.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            adaptador.Fill(ds)

            DT = DS.Tables(0)

            If DT.Rows.Count > 0 Then
                mEntidad.NombreEntidad = DT.Rows(0).Item("ENTIDAD").ToString
                mEntidad.Direccion = DT.Rows(0).Item("DIRECCION").ToString
                mEntidad.Localidad = "( " & DT.Rows(0).Item("COD_POSTAL").ToString & ") " & DT.Rows(0).Item("LOCALIDAD").ToString & ", " & DT.Rows(0).Item("PROVINCIA").ToString
                mEntidad.CatIva = DT.Rows(0).Item("COND_IVA").ToString
                mEntidad.Cuit = DT.Rows(0).Item("CUIT").ToString
                mEntidad.TipoEntidad = DT.Rows(0).Item("TIPO_ENTIDAD").ToString
                ' Provincia is stored on its own here as well as inside Localidad.
                mEntidad.Provincia = DT.Rows(0).Item("PROVINCIA").ToString
                mEntidad.ClaseEntidad = DT.Rows(0).Item("CLASE_ENTIDAD").ToString
                mEntidad.IB = DT.Rows(0).Item("IB").ToString
                mEntidad.Dni = DT.Rows(0).Item("DNI").ToString
            Else
                ' No row matches: the previous entity's data is cleared, so no caller reuses it.
                mEntidad = ENTIDAD_VACIA
                Return False
            End If

            DT = Nothing
            ds = Nothing
            adaptador = Nothing


            Conn.Close()
            Conn = Nothing

            DEVOLUCION_DETALLE_ENTIDAD_CTACTE = True

        Catch ex As Exception
            ' If the failure comes partway through the assignments, mEntidad can hold a mix of
            ' this entity's fields and the previous entity's fields when False is returned.
            Call PROCESAR_ERROR("DEVOLUCION_DETALLE_ENTIDAD_CTACTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            DEVOLUCION_DETALLE_ENTIDAD_CTACTE = False
        End Try
    End Function

End Module
