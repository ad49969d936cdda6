Imports System.Data.SqlClient

Module Krn_Sucesos
    ''' <summary>
    ''' Writes one row to [SUCESOS] with the server's GETDATE() as FECHA, storing Nothing arguments
    ''' as empty strings. The result is set through the function name, so it becomes True only after
    ''' the insert runs.
    ''' </summary>
    Public Function INGRESAR_SUCESO(ByVal Usuario As String, ByVal Referencia As String, ByVal Descripcion As String) As Boolean

        Dim sql As String = ""
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim da As New SqlDataAdapter
            da.InsertCommand = New SqlCommand
            da.InsertCommand.Connection = cn
            cn.Open()
            sql = "insert into [SUCESOS] (FECHA,USUARIO,REFERENCIA,DESCRIPCION) values ( "
            sql = sql & "GETDATE(),"
            sql = sql & "@USUARIO,"
            da.InsertCommand.Parameters.AddWithValue("@USUARIO", If(Usuario, ""))
            sql = sql & "@REFERENCIA,"
            da.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            sql = sql & "@DESCRIPCION"
            da.InsertCommand.Parameters.AddWithValue("@DESCRIPCION", If(Descripcion, ""))
            sql = sql & ")"
            da.InsertCommand.CommandText = sql
            da.InsertCommand.ExecuteNonQuery()
            cn.Close()
            da.Dispose()
            cn = Nothing
            INGRESAR_SUCESO = True
        Catch
            ' On any failure the connection is closed and the error reported, and the unset result
            ' returns the Boolean default False.
            If cn IsNot Nothing Then cn.Close()
            PROCESAR_ERROR("INGRESAR_SUCESO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function
End Module
