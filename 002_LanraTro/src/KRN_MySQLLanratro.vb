Imports MySql.Data.MySqlClient

''' <summary>
''' The LanraTro web database (published parts, proformas, items), reached like KRN_MySQLWS: every
''' helper opens the shared ConexionMySQLLanraTro at the start of a call and closes it at the end.
''' </summary>
Module KRN_MySQLLanratro

    Public CadenaConexionMySQLLanraTro As String
    Public ConexionMySQLLanraTro As New MySqlConnection
    Public msStatusConexionLanraTro As String

    ''' <summary>
    ''' Opens the shared connection when it is not open. Returns False and writes the reason to
    ''' msStatusConexionLanraTro on a MySqlException.
    ''' </summary>
    Function CONECTAR_MYSQL_LANRATRO(ByVal CadenaConexion As String) As Boolean
        Try
            If Not (ConexionMySQLLanraTro.State = ConnectionState.Open) Then
                ConexionMySQLLanraTro.ConnectionString = CadenaConexion
                Application.DoEvents()
                ConexionMySQLLanraTro.Open()
                msStatusConexionLanraTro = "Conectado"
            End If
            Return True
        Catch ex As MySqlException
            Select Case ex.Number
                Case 0
                    msStatusConexionLanraTro = "Error Cannot connect to server"
                Case 1045
                    msStatusConexionLanraTro = "Error Invalid username/password"
                Case 1042
                    msStatusConexionLanraTro = "Error de dirección Server"
                Case Else
                    msStatusConexionLanraTro = "Error " & ex.Number
            End Select
            Return False
        End Try
    End Function

    Function DESCONECTAR_MYSQL_LANRATRO() As Boolean
        Try
            If Not (ConexionMySQLLanraTro.State = ConnectionState.Closed) Then
                ConexionMySQLLanraTro.Close()
                msStatusConexionLanraTro = "Desconectado"
            End If
            Return True
        Catch ex As MySqlException
            msStatusConexionLanraTro = "Error " & ex.Number
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The first column of the first row as a number, as count(*) gives it; 0 with no rows or no
    ''' connection.
    ''' </summary>
    Function CANTIDAD_REGISTROS_MYSQL_LANRATRO(ByVal SQL As String) As Long
        Dim Cantidad As Long = 0
        If Not CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) Then Return 0
        Using Lector As MySqlDataReader = New MySqlCommand(SQL, ConexionMySQLLanraTro).ExecuteReader
            If Lector.Read() Then Cantidad = CLng(Lector.Item(0).ToString)
        End Using
        DESCONECTAR_MYSQL_LANRATRO()
        Return Cantidad
    End Function

    ''' <summary>
    ''' Runs an insert, update or delete. On a MySqlException it closes the connection, shows the
    ''' error and returns False.
    ''' </summary>
    Function MODIFICAR_DATOS_LANRATRO(ByVal CriterioSql As String) As Boolean
        If Not CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) Then Return False
        Try
            Dim Comando As New MySqlCommand(CriterioSql, ConexionMySQLLanraTro)
            Comando.ExecuteNonQuery()
            DESCONECTAR_MYSQL_LANRATRO()
            Return True
        Catch ex As MySqlException
            DESCONECTAR_MYSQL_LANRATRO()
            MessageBox.Show("Error " & ex.Number & " has occurred: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Publishes an item on the web as a new row of REPUESTOS, keyed by its GUID, under this shop's
    ''' code (variable WS) and for the 90 days that ExtenderVencimientoRepuesto offers by default;
    ''' IdArticulo is the item's id in the local database.
    ''' </summary>
    Function SUBIR_REPUESTO(ByVal Repuesto As String, ByVal Codigo As String, ByVal IdArticulo As Object, ByVal Informacion As String, _
                            ByVal ValorWeb As Object, ByVal Foto As String, ByVal GUID As String) As Boolean
        If Not CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) Then Return False
        Try
            Dim Comando As New MySqlCommand("INSERT INTO REPUESTOS (GUID,REPUESTO,CODIGO,IDSQL,INFO_WEB,VALOR_WEB,FOTO,CODTALLER,FECHA_PUBLICACION,FECHA_VENCIMIENTO) " & _
                                            "VALUES (@GUID,@REPUESTO,@CODIGO,@IDSQL,@INFO_WEB,@VALOR_WEB,@FOTO,@CODTALLER,NOW(),DATE_ADD(CURDATE(), INTERVAL 90 DAY))", ConexionMySQLLanraTro)
            Comando.Parameters.AddWithValue("@GUID", If(GUID, ""))
            Comando.Parameters.AddWithValue("@REPUESTO", If(Repuesto, ""))
            Comando.Parameters.AddWithValue("@CODIGO", If(Codigo, ""))
            Comando.Parameters.AddWithValue("@IDSQL", CInt(IdArticulo))
            Comando.Parameters.AddWithValue("@INFO_WEB", If(Informacion, ""))
            Comando.Parameters.AddWithValue("@VALOR_WEB", Decimal.Parse(SIS_FuncionesGenerales.FORMATO_IMPORTE(ValorWeb), Globalization.CultureInfo.InvariantCulture))
            Comando.Parameters.AddWithValue("@FOTO", If(Foto, ""))
            Comando.Parameters.AddWithValue("@CODTALLER", USR_SQL.LEER_VARIABLE("WS"))
            Comando.ExecuteNonQuery()
            DESCONECTAR_MYSQL_LANRATRO()
            Return True
        Catch ex As Exception
            DESCONECTAR_MYSQL_LANRATRO()
            KRN_ManejoDeErrores.PROCESAR_ERROR("SUBIR_REPUESTO", Err.Number, ex.Message, False, False)
            Return False
        End Try
    End Function

End Module
