Imports System.Data.SqlClient

' The SQL helpers that VELNEVEX (001) also calls; 001 builds this file as a linked item.
Partial Module USR_SQL

    ''' <summary>
    ''' Returns, as text, CampoDevuelto from the first row of Tabla whose CampoBusqueda equals
    ''' Clave. A missing row, an empty value or an empty Clave gives "...". On an error the function
    ''' value is never set, so the caller gets Nothing.
    ''' </summary>
    Public Function DEVOLUCION_PRIMARIA(ByVal Tabla As String, ByVal CampoBusqueda As String, ByVal CampoDevuelto As String, _
                                            ByVal Clave As String, Optional ByVal ClaveTexto As Boolean = False) As String
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim DataSet As New DataSet
        Dim Comando As String
        Dim Resultado As String = "..."

        If Clave = "" Then Return Resultado

        Try
            Dim Adapter As SqlDataAdapter
            ' Table and column names are bracketed with any "]" doubled, so names with spaces such
            ' as [PERFILES USUARIOS] work. The key itself is bound as a parameter.
            Comando = "Select * from [" & Tabla.Replace("]", "]]") & "] where [" & CampoBusqueda.Replace("]", "]]") & "]=@CLAVE"

            Adapter = New SqlDataAdapter(Comando, Conectar)
            Adapter.SelectCommand.Parameters.AddWithValue("@CLAVE", Clave)
            Adapter.Fill(DataSet)

            Dim Tabla0 As DataTable
            Tabla0 = DataSet.Tables(0)

            If Tabla0.Rows.Count > 0 Then
                If Tabla0.Rows(0).Item(CampoDevuelto).ToString = "" Then
                    Resultado = "..."
                Else
                    Resultado = Tabla0.Rows(0).Item(CampoDevuelto).ToString
                End If
            End If

            Tabla0 = Nothing
            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing
            DEVOLUCION_PRIMARIA = Resultado

        Catch
            PROCESAR_ERROR("DEVOLUCION_PRIMARIA", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Works like DEVOLUCION_PRIMARIA, but the caller supplies the whole statement and it runs
    ''' exactly as given. Only the first row is read, and "..." and Nothing have the same meaning as
    ''' there.
    ''' </summary>
    Public Function DEVOLUCION_PRIMARIA_SQL(ByVal SQL As String, ByVal CampoDevuelto As String) As String
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim DataSet As New DataSet
        Dim Resultado As String = "..."
        Try
            Dim Adapter As New SqlDataAdapter(SQL, Conectar)
            Adapter.Fill(DataSet)

            Dim Tabla0 As DataTable
            Tabla0 = DataSet.Tables(0)

            If Tabla0.Rows.Count > 0 Then
                If Tabla0.Rows(0).Item(CampoDevuelto).ToString = "" Then
                    Resultado = "..."
                Else
                    Resultado = Tabla0.Rows(0).Item(CampoDevuelto).ToString
                End If
            End If

            Tabla0 = Nothing
            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing
            DEVOLUCION_PRIMARIA_SQL = Resultado
        Catch
            PROCESAR_ERROR("DEVOLUCION_PRIMARIA_SQL", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Runs any statement through a reader and reads to the end, so the batch completes whether or
    ''' not it returns rows. Returns True on success and False after reporting an error, and the
    ''' connection is closed on both paths.
    ''' </summary>
    Public Function EJECUTAR_SQL(ByVal mSQL As String) As Boolean
        Dim Conexion As SqlConnection = Nothing
        Try
            Conexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim Comando_Select As SqlCommand
            Conexion.Open()
            Comando_Select = New SqlCommand(mSQL, Conexion)
            Dim Dr_Select As SqlDataReader = Comando_Select.ExecuteReader()
            Do While Dr_Select.Read
            Loop
            Conexion.Close()
            Return True
        Catch
            If Conexion IsNot Nothing Then Conexion.Close()
            PROCESAR_ERROR("EJECUTAR_SQL", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pads txt on the left with zeros up to LONGITUD characters: "42" with 5 gives "00042". When
    ''' txt is already that long or longer, the loop runs zero times and txt is returned unchanged.
    ''' </summary>
    Public Function MASCARA_CEROS(ByVal txt As String, ByVal LONGITUD As Integer) As String
        Dim Ceros As String = ""
        For i As Integer = 1 To LONGITUD - Len(txt)
            Ceros += "0"
        Next
        Return Ceros + txt
    End Function

    ''' <summary>
    ''' Returns VALOR for the given code, or "?" when no row exists.
    ''' </summary>
    Function PARAMETRO_SISTEMA(ByVal CODIGO As String) As String
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDs As DataSet = New DataSet
        Dim sVal As String = "?"
        Try
            Dim oDA As SqlDataAdapter = New SqlDataAdapter("Select * from [PARAMETROS SISTEMA] where CODIGO=@CODIGO", oCnn)
            ' A Nothing code is sent as an empty string instead of being left unset.
            oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", If(CODIGO, ""))
            oDA.Fill(oDs)
            Dim oDt As DataTable = oDs.Tables(0)
            If oDt.Rows.Count > 0 Then
                ' Only the first matching row is used. A null VALOR cannot be assigned to the
                ' String, so it ends in the catch.
                sVal = oDt.Rows(0)("VALOR")
            End If
            oDt = Nothing
            oDs = Nothing
            oDA = Nothing
            oCnn.Close()
            oCnn = Nothing
            Return sVal
        Catch
            Call PROCESAR_ERROR("PARAMETRO_SISTEMA", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            ' In a String function this returns the text "False", so callers cannot tell an error
            ' from a stored value of False.
            Return False
        End Try
    End Function

   ''' <summary>
   ''' Runs the given text, with the values given bound as @p0, @p1..., and returns the first
   ''' column of the last row, rounded to 2 decimals. No rows or a null gives 0, and an error
   ''' gives -1.
   ''' </summary>
   Function SUMAR_SQL(ByVal mSQL As String, ByVal ParamArray Valores() As Object) As Double
      Dim cn As SqlConnection = Nothing
      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As SqlCommand
         Dim Importe As Double
         Dim dr As SqlDataReader

         cn.Open()
         cmd = New SqlCommand(mSQL, cn)
         For i As Integer = 0 To Valores.Length - 1
            ' A Nothing value is bound as DBNull.Value, so it reaches the server as SQL NULL.
            cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
         Next
         dr = cmd.ExecuteReader()
         Do While dr.Read()
            If IsDBNull(dr.Item(0)) Then
               Importe = 0
            Else
               Importe = Math.Round(CDbl(dr.Item(0)), 2)
            End If
         Loop

         cn.Close()

         Return Importe
      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("SUMAR_SQL", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return -1
      End Try
   End Function

End Module
