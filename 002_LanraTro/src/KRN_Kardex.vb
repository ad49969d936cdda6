Imports System.Data.SqlClient
Module KRN_Kardex
   
    ''' <summary>
    ''' Inserts one KARDEX row that tags Clave and Tabla with the current user, workstation, PIDC,
    ''' PIDS, IDPC and application name.
    ''' </summary>
    Public Function INGRESAR_KARDEX(ByVal Tabla As String, ByVal Clave As String) As Boolean

        Dim cn As SqlConnection
        ' The connection is created before the Try so that the Catch block can still reach it and
        ' dispose it.
        cn = New SqlConnection(CadenaConexionSQLWindows)

        Try
            Dim sSQL As String
            Dim cmd As SqlDataAdapter
            cmd = New SqlDataAdapter

            cmd.InsertCommand = New SqlCommand
            cmd.InsertCommand.Connection = cn
            ' Opening inside the Try means an unreachable server is reported through
            ' PROCESAR_ERROR, and the function then returns False instead of throwing.
            cn.Open()
            sSQL = "INSERT INTO [KARDEX] (CLAVE,TABLA,USUARIO,PUESTO,PIDC,PIDS,UID,APPN"
            sSQL = sSQL & ") values ("
            sSQL = sSQL & "@CLAVE,"
            sSQL = sSQL & "@TABLA,"
            sSQL = sSQL & "@USUARIO,"
            sSQL = sSQL & "@PUESTO,"
            sSQL = sSQL & "@PIDC,"
            sSQL = sSQL & "@PIDS,"
            sSQL = sSQL & "@UID,"
            sSQL = sSQL & "@APPN"
            sSQL = sSQL & ")"

            cmd.InsertCommand.CommandText = sSQL
            ' Appending "" turns Nothing into an empty string, so each parameter always carries a
            ' value.
            cmd.InsertCommand.Parameters.AddWithValue("@CLAVE", Clave & "")
            cmd.InsertCommand.Parameters.AddWithValue("@TABLA", Tabla & "")
            cmd.InsertCommand.Parameters.AddWithValue("@USUARIO", msUsuarioActivo & "")
            cmd.InsertCommand.Parameters.AddWithValue("@PUESTO", msPuestoActual & "")
            cmd.InsertCommand.Parameters.AddWithValue("@PIDC", PIDC.ToString)
            cmd.InsertCommand.Parameters.AddWithValue("@PIDS", PIDS.ToString)
            ' The UID column receives the IDPC value, not the user name, which goes to USUARIO.
            cmd.InsertCommand.Parameters.AddWithValue("@UID", IDPC & "")
            cmd.InsertCommand.Parameters.AddWithValue("@APPN", Application.ProductName & "")
            cmd.InsertCommand.ExecuteNonQuery()
            ' The result is set to True only after ExecuteNonQuery returns, so any exception
            ' leaves the function's default False.
            INGRESAR_KARDEX = True
            ' Cleanup here runs only on the success path; the failure path relies on the Catch
            ' block.
            cn.Close()
            cmd.Dispose()
            cn = Nothing

        Catch xEx As Exception
            If cn IsNot Nothing Then cn.Dispose()
            ' Err.Number and Err.Description are filled from the caught exception, so the handler
            ' gets details for the failing insert.
            PROCESAR_ERROR("INGRESAR_KARDEX", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

    End Function

    Public Function DEVOLVER_SALDO_KARDEX(ByVal IdArticulo) As Double
        Dim nIdArticulo As Long
        ' Only an invariant-culture integer is accepted. "12.0", "abc" or Nothing return 0, so
        ' only digits reach the SQL text.
        If Not Long.TryParse(Convert.ToString(IdArticulo, System.Globalization.CultureInfo.InvariantCulture), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, nIdArticulo) Then
            Return 0
        End If
        ' Formatting the parsed Long again gives a canonical form, so an input such as "+7" or " 7
        ' " becomes "7" in the query.
        Dim sIdArticulo As String = nIdArticulo.ToString(System.Globalization.CultureInfo.InvariantCulture)
        DEVOLVER_SALDO_KARDEX = (SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA KARDEX] where ID_ARTICULO=" & sIdArticulo & " and TIPO='I'")) - (SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA KARDEX] where ID_ARTICULO=" & sIdArticulo & " and TIPO='E'"))

    End Function
End Module
