Imports System.Data.SqlClient


Module KRN_SYNC

    ''' <summary>
    ''' Adds one row to [SYNC] with the server's GETDATE(), OK_B fixed at 0 and the active user. It
    ''' returns True on success, or False after reporting through PROCESAR_ERROR.
    ''' </summary>
    Public Function INGRESAR_SYNC(ByVal Accion As String, ByVal Sql_txt As String, ByVal Observaciones As String) As Boolean

        Dim sql As String = ""
        ' Every single quote in the stored SQL text becomes "#". For example, WHERE X='A' is saved
        ' as WHERE X=#A#.
        Sql_txt = Replace(Sql_txt, "'", "#") ' reemplaza "'" por "#"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim da As New SqlDataAdapter
            da.InsertCommand = New SqlCommand
            da.InsertCommand.Connection = cn
            cn.Open()
            ' GETDATE() and the 0 are literals while the other values are parameters, so the
            ' column list and the values list must stay in the same order when either is edited.
            sql = "insert into [SYNC] (FECHAYHORA,ACCION,SQL_TXT,OK_B,OBSERVACIONES,USUARIO) values ( "
            sql = sql & "GETDATE(),"
            sql = sql & "@ACCION,"
            da.InsertCommand.Parameters.AddWithValue("@ACCION", If(Accion, ""))
            sql = sql & "@SQL_TXT,"
            da.InsertCommand.Parameters.AddWithValue("@SQL_TXT", If(Sql_txt, ""))
            sql = sql & "0,"
            sql = sql & "@OBSERVACIONES,"
            da.InsertCommand.Parameters.AddWithValue("@OBSERVACIONES", If(Observaciones, ""))
            sql = sql & "@USUARIO"
            ' A Nothing user name is stored as an empty string, like the other text arguments.
            da.InsertCommand.Parameters.AddWithValue("@USUARIO", If(USR_VariablesGlobalesProyecto.msUsuarioActivo, ""))
            sql = sql & ")"
            da.InsertCommand.CommandText = sql
            da.InsertCommand.ExecuteNonQuery()
            cn.Close()
            da.Dispose()
            cn = Nothing
            Return True
        Catch
            PROCESAR_ERROR("INGRESAR_SYNC", Err.Number, Err.Description, True, False)
            Err.Clear()
            If cn IsNot Nothing Then cn.Dispose()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one attempt record for a SYNC row: its id, the server time, the error and result
    ''' texts, and the attempt number. It returns True on success. On failure it reports the error
    ''' and reaches the end without a Return, which yields the Boolean default False.
    ''' </summary>
    Public Function INGRESAR_SYNC_LOG(ByVal IdSync As Integer, ByVal Error_txt As String, ByVal Resultado_txt As String, ByVal Intento As Integer) As Boolean

        Dim sql As String = ""
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim da As New SqlDataAdapter
            da.InsertCommand = New SqlCommand
            da.InsertCommand.Connection = cn
            cn.Open()
            sql = "insert into [SYNC_LOG] (ID_SYNC,FECHAYHORA,ERROR_TXT,RESULTADO_TXT,INTENTO) values ( "
            sql = sql & "@ID_SYNC,"
            da.InsertCommand.Parameters.AddWithValue("@ID_SYNC", IdSync)
            sql = sql & "GETDATE(),"
            sql = sql & "@ERROR_TXT,"
            da.InsertCommand.Parameters.AddWithValue("@ERROR_TXT", If(Error_txt, ""))
            sql = sql & "@RESULTADO_TXT,"
            da.InsertCommand.Parameters.AddWithValue("@RESULTADO_TXT", If(Resultado_txt, ""))
            sql = sql & "@INTENTO"
            da.InsertCommand.Parameters.AddWithValue("@INTENTO", Intento)
            sql = sql & ")"
            da.InsertCommand.CommandText = sql
            da.InsertCommand.ExecuteNonQuery()
            cn.Close()
            da.Dispose()
            cn = Nothing
            Return True
        Catch
            PROCESAR_ERROR("INGRESAR_SYNC_LOG", Err.Number, Err.Description, True, False)
            Err.Clear()
            If cn IsNot Nothing Then cn.Dispose()
        End Try
    End Function
End Module
