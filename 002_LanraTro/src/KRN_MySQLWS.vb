''' <summary>
''' Keeps one shared MySQL connection to a remote database and wraps it in helpers that open it, run
''' one statement and close it again, so each helper call is a full connect, execute and disconnect
''' cycle. CONECTAR_MYSQL_WS and DESCONECTAR_MYSQL_WS report their outcome through
''' msStatusConexionWS and show a wait cursor on PantallaPrincipal while they work.
''' CANTIDAD_REGISTROS_MYSQL_WS reads a single scalar and MODIFICAR_DATOS_WS runs a write.
''' SINCRONIZAR_DATOS_WS2 and PROCESAR_REGISTRO_MYSQL_WS combine them to upsert one column of a row
''' keyed by idsql. SOLICITAR_A_MYSQL_WS instead queues a change in a local SQL Server [SYNC] table
''' through EJECUTAR_SQL.
''' </summary>
Module KRN_MySQLWS

#Region "INICIALIZACIONES WS"
    Public CadenaConexionMySQLWS As String
    ''' <summary>
    ''' Single connection object reused by every helper; its State decides whether CONECTAR_MYSQL_WS
    ''' opens it and whether DESCONECTAR_MYSQL_WS closes it.
    ''' </summary>
    Public ConexionMySQLWS As New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Last connection outcome as text: "Conectado", "Desconectado" or an "Error ..." message set
    ''' by the two connection functions.
    ''' </summary>
    Public msStatusConexionWS As String
    Public Const BaseMySQLWS As String = "usuario_base"
    Public Const SitioMySQLWS As String = "servidor.example"
    Public Const UserMySQLWS As String = "usuario_sm"
    Public Const UserFTPWS As String = "usuario"
    Public Const PassMySQLWS As String = "<PASSWORD>"
    Public Const TimeOutMySQLWS As Int32 = 5
    ''' <summary>
    ''' Attempt limit compared against the failure count; with 1, the first MySqlException makes the
    ''' count 1, which is not below 1, so no retry happens.
    ''' </summary>
    Public Const IntentosConexionWS As Int32 = 1
    Public IntentosSqlErrorWS As Int32 = 0
    Public MySqlErrorWS As Boolean

#End Region

#Region "MySQL Web"

    ''' <summary>
    ''' Returns True when the connection is already open or opens successfully. The connection
    ''' string is taken from the module-level CadenaConexionMySQLWS, not from the CadenaConexion
    ''' argument.
    ''' </summary>
    Function CONECTAR_MYSQL_WS(CadenaConexion As String) As Boolean
        Dim IntentosWS As Int32

        IntentosWS = 0
        CONECTAR_MYSQL_WS = True
        While True
a:
            Try
                If Not (ConexionMySQLWS.State = ConnectionState.Open) Then
                    ConexionMySQLWS.ConnectionString = CadenaConexionMySQLWS
                    ' Pending window messages are processed before the blocking Open call.
                    Application.DoEvents()
                    PantallaPrincipal.Cursor = Cursors.WaitCursor
                    ConexionMySQLWS.Open()
                    msStatusConexionWS = "Conectado"
                End If
                Exit While
            Catch ex As MySql.Data.MySqlClient.MySqlException
                IntentosWS = IntentosWS + 1
                If IntentosWS < IntentosConexionWS Then
                    ' Jumping to the label re-enters the Try for another attempt while the failure
                    ' count stays below IntentosConexionWS.
                    GoTo a
                End If
                CONECTAR_MYSQL_WS = False
                ' Maps the connector's error number to a status text; any other number is reported
                ' as "Error" followed by the number.
                Select Case ex.Number
                    Case 0
                        msStatusConexionWS = "Error Cannot connect to server"
                    Case 1045
                        msStatusConexionWS = "Error Invalid username/password"
                    Case 1042
                        msStatusConexionWS = "Error de dirección Server"
                    Case Else
                        msStatusConexionWS = "Error " & ex.Number

                End Select
            End Try
            ' The loop body runs once per entry: success leaves at the Exit While inside the Try,
            ' and a failure that is not retried leaves here.
            Exit While
        End While
        ' The default cursor is restored on both the success and the MySqlException path; other
        ' exception types leave before this line.
        PantallaPrincipal.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Counterpart of CONECTAR_MYSQL_WS for closing: True when already closed or closed cleanly,
    ''' False with "Error &lt;number&gt;" in msStatusConexionWS when Close raises a MySqlException
    ''' after the allowed attempts.
    ''' </summary>
    Function DESCONECTAR_MYSQL_WS() As Boolean
        Dim IntentosWS As Int32

        IntentosWS = 0
        DESCONECTAR_MYSQL_WS = True
        While True
a:
            Try
                If Not (ConexionMySQLWS.State = ConnectionState.Closed) Then
                    Application.DoEvents()
                    PantallaPrincipal.Cursor = Cursors.WaitCursor
                    ConexionMySQLWS.Close()
                    msStatusConexionWS = "Desconectado"
                End If
                Exit While
            Catch ex As MySql.Data.MySqlClient.MySqlException
                IntentosWS = IntentosWS + 1
                If IntentosWS < IntentosConexionWS Then
                    GoTo a
                End If
                DESCONECTAR_MYSQL_WS = False
                msStatusConexionWS = "Error " & ex.Number

            End Try
            Exit While
        End While
        PantallaPrincipal.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Runs a query expected to return one scalar, such as a COUNT(*), and returns the first column
    ''' of the first row as Int64; no row gives 0, and a failed connection returns 0 without running
    ''' the query. Example: a count of 3 is read as "3" through ToString and CLng turns it into 3.
    ''' </summary>
    Function CANTIDAD_REGISTROS_MYSQL_WS(SQL As String) As Int64
        Dim objRsWS As MySql.Data.MySqlClient.MySqlCommand
        Dim dtrWS As MySql.Data.MySqlClient.MySqlDataReader
        Dim SQLWS As String
        Dim rws As Int64 = 0

        CANTIDAD_REGISTROS_MYSQL_WS = 0
        If Not CONECTAR_MYSQL_WS(CadenaConexionMySQLWS) Then Return 0
        SQLWS = SQL
        objRsWS = New MySql.Data.MySqlClient.MySqlCommand(SQLWS, ConexionMySQLWS)
        dtrWS = Nothing
        Try
            dtrWS = objRsWS.ExecuteReader
            dtrWS.Read()
            If dtrWS.HasRows Then
                rws = CLng(dtrWS.Item(0).ToString)
            Else
                rws = 0
            End If
        Finally
            If dtrWS IsNot Nothing Then dtrWS.Close()
            DESCONECTAR_MYSQL_WS()
        End Try
        CANTIDAD_REGISTROS_MYSQL_WS = rws
    End Function

    ''' <summary>
    ''' Executes a write statement through ExecuteReader and discards any rows. Returns False
    ''' without a message when the connection can't be opened, or after showing the MySQL error
    ''' number and text in a message box when the statement fails.
    ''' </summary>
    Function MODIFICAR_DATOS_WS(CriterioSql As String) As Boolean
        Dim objRsWS As MySql.Data.MySqlClient.MySqlCommand
        Dim dtrWS As MySql.Data.MySqlClient.MySqlDataReader
        Dim SQLWS As String

        MODIFICAR_DATOS_WS = True
        If Not CONECTAR_MYSQL_WS(CadenaConexionMySQLWS) Then Return False
        SQLWS = CriterioSql
        objRsWS = New MySql.Data.MySqlClient.MySqlCommand(SQLWS, ConexionMySQLWS)
        Try
            dtrWS = objRsWS.ExecuteReader
            dtrWS.Read()
            dtrWS.Close()
            DESCONECTAR_MYSQL_WS()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            DESCONECTAR_MYSQL_WS()
            MessageBox.Show("Error " & ex.Number & " has occurred: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MODIFICAR_DATOS_WS = False
        End Try
    End Function

    Function SINCRONIZAR_DATOS_WS2(Tabla As String, NombreCampo As String, ValorCampo As String, IdSQL As Int32) As Boolean
        Dim sTablas As String

        sTablas = Tabla
        ' Translates the local name "[CATEGORIAS CNT]" to the remote table categorias with key
        ' column CATEGORIA; any other name passes through unchanged along with the caller's
        ' NombreCampo.
        Select Case sTablas
            Case "[CATEGORIAS CNT]"
                Tabla = "categorias"
                NombreCampo = "CATEGORIA"

        End Select
        Select Case Tabla
            Case "CONTACTOS"
                'INSERTO CONTACTO
                If CANTIDAD_REGISTROS_MYSQL_WS("SELECT COUNT(*) FROM `contactos` WHERE CONTACTO = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(ValorCampo, "")) & "'") <= 0 Then
                    ' Contacts are matched by name, not idsql: when a contact equal to ValorCampo
                    ' exists nothing changes, otherwise a row is inserted using the text of
                    ' AbmContactos.txtContacto and an empty password.
                    With AbmContactos
                        If Not MODIFICAR_DATOS_WS("INSERT INTO `contactos` SET CONTACTO = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(.txtContacto.Text) & "', password = ''") Then Return False
                    End With
                End If
            Case Else
                ' Every other table goes through the idsql-based upsert.
                If Not PROCESAR_REGISTRO_MYSQL_WS(Tabla, NombreCampo, ValorCampo, IdSQL) Then
                    Return False
                End If
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Upserts one text column of Tabla, matching first by idsql and then by value. Example with
    ''' IdSQL 7 and value Norte: a row with idsql 7 gets its column set to 'Norte'; otherwise a row
    ''' whose column already holds 'Norte' gets idsql 7; otherwise a new row holding both is
    ''' inserted.
    ''' </summary>
    Function PROCESAR_REGISTRO_MYSQL_WS(Tabla As String, NombreCampo As String, ValorCampo As String, IdSQL As Int32) As Boolean
        Dim objRsSQL As SqlClient.SqlCommand
        Dim objRsWS2 As MySql.Data.MySqlClient.MySqlCommand
        Dim dtrWS2 As MySql.Data.MySqlClient.MySqlDataReader
        Dim objRsWS3 As MySql.Data.MySqlClient.MySqlCommand
        Dim dtrWS3 As MySql.Data.MySqlClient.MySqlDataReader
        Dim dtrSQL As SqlClient.SqlDataReader
        Dim SQL, SQLSQL As String
        Dim cuentaSQL As Integer
        Dim cuentaWS As Long = 0

        ' True unless the connection or the chosen statement fails; exceptions from the two
        ' lookups below are not caught here and reach the caller.
        PROCESAR_REGISTRO_MYSQL_WS = True
        ' Escaped once here, so the same escaped text is used in the lookup, update and insert
        ' statements below.
        ValorCampo = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(ValorCampo, ""))
        If Not CONECTAR_MYSQL_WS(CadenaConexionMySQLWS) Then Return False
        'OPERACION DE BUSQUEDA
        objRsWS2 = New MySql.Data.MySqlClient.MySqlCommand("SELECT `idsql` FROM `" & Tabla & "` WHERE `idsql` = " & IdSQL, ConexionMySQLWS)
        dtrWS2 = objRsWS2.ExecuteReader
        dtrWS2.Read()
        If dtrWS2.HasRows Then
            ' The reader is closed and the connection dropped before MODIFICAR_DATOS_WS, which
            ' opens the connection again on its own.
            dtrWS2.Close()
            DESCONECTAR_MYSQL_WS()
            If Not MODIFICAR_DATOS_WS("UPDATE `" & Tabla & "` SET `" & NombreCampo & "` = '" & ValorCampo & "' WHERE idsql = '" & IdSQL & "'") Then Return False
        Else
            ' The first reader must be closed before the second command runs, because a MySQL
            ' connection allows only one open reader at a time.
            dtrWS2.Close()
            objRsWS3 = New MySql.Data.MySqlClient.MySqlCommand("SELECT `" & NombreCampo & "` FROM `" & Tabla & "` WHERE `" & NombreCampo & "` = '" & ValorCampo & "'", ConexionMySQLWS)
            dtrWS3 = objRsWS3.ExecuteReader
            dtrWS3.Read()
            If dtrWS3.HasRows Then
                dtrWS3.Close()
                DESCONECTAR_MYSQL_WS()
                If Not MODIFICAR_DATOS_WS("UPDATE `" & Tabla & "` SET idsql = '" & IdSQL & "' WHERE `" & NombreCampo & "` = '" & ValorCampo & "'") Then Return False
            Else
                dtrWS2.Close()
                DESCONECTAR_MYSQL_WS()
                If Not MODIFICAR_DATOS_WS("INSERT INTO `" & Tabla & "` SET `" & NombreCampo & "` = '" & ValorCampo & "', `idsql` = '" & IdSQL & "'") Then Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Same as SINCRONIZAR_DATOS_WS2.
    ''' </summary>
    Function SINCRONIZAR_DATOS_WS(Tabla As String, NombreCampo As String, ValorCampo As String, IdSQL As Int32) As Boolean
        Return SINCRONIZAR_DATOS_WS2(Tabla, NombreCampo, ValorCampo, IdSQL)
    End Function

#End Region

#Region "SINCRONIZACIÓN WEB"

    ''' <summary>
    ''' Records a requested change in the local [SYNC] table rather than touching MySQL: GETDATE()
    ''' stamps the time, the user comes from msUsuarioActivo, SUBIDA is 1, PROCESADO is 0 and
    ''' FECHAPROCESO is a fixed date literal.
    ''' </summary>
    Function SOLICITAR_A_MYSQL_WS(Tabla As String, Campo As String, valor As String, Accion As String, IdSQL As Int32, IdCampoNombre As String) As Boolean
        Dim SQL As String
        ' Each text value has its single quotes doubled so it stays inside its T-SQL string
        ' literal; IdSQL is numeric and is inserted as is.
        SQL = "insert into [SYNC] (FECHAYHORA,ACCION,USUARIO,TABLA,CAMPO,VALOR,IDSQL,SUBIDA,PROCESADO,FECHAPROCESO,IDNOMBRE) values (GETDATE(),'" & Replace(Accion, "'", "''") & "','" & Replace(msUsuarioActivo, "'", "''") & "','" & Replace(Tabla, "'", "''") & "','" & Replace(Campo, "'", "''") & "','" & Replace(valor, "'", "''") & "'," & IdSQL & ",1,0,'01/01/1900','" & Replace(IdCampoNombre, "'", "''") & "')"
        Try
            If Not EJECUTAR_SQL(SQL) Then
                Return False
            End If
            Return True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MessageBox.Show("Error " & ex.Number & " has occurred: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region
End Module
