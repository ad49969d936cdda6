' Collects facts about the Windows Terminal Services session the program runs in, and provides
' small database and formatting helpers. GetSessions opens a server handle and enumerates that
' server's sessions into a local array. It then finds the current process's session id and fills a
' caller-owned WTS_CLIENT_INFO with the user, station and domain, plus the client name and address
' bytes outside the console; the caller must allocate the Address array first, as prueba does.
' Most data helpers build their own SqlConnection from the shared connection string in
' USR_VariablesGlobalesProyecto. They report failures through KRN_ManejoDeErrores.PROCESAR_ERROR
' instead of throwing, so callers then get the return type's default value.
Imports System.Runtime.InteropServices
Module KRN_TS

    ''' <summary>
    ''' Index passed to GetSystemMetrics by DevolverEntornoTS; declared Long, it is converted to the
    ''' Integer parameter at the call.
    ''' </summary>
    Private Const SM_REMOTESESSION As Long = &H1000

    ''' <summary>
    ''' Returns the requested metric as an Integer; DevolverEntornoTS reads any nonzero result as
    ''' True.
    ''' </summary>
    Declare Auto Function GetSystemMetrics Lib "user32.dll" _
   (ByVal smIndex As Integer) As Integer


    ''' <summary>
    ''' Groups the Terminal Services declarations with the session, date and database helpers; none
    ''' of its members keep state between calls.
    ''' </summary>
    Public Class TerminalServer

#Region " api "

        ''' <summary>
        ''' Members are numbered from 0 in declaration order, and the State field read from native
        ''' memory is cast to this enum, so the order must stay exactly as the native enumeration
        ''' defines it.
        ''' </summary>
        Private Enum WTS_CONNECTSTATE_CLASS
            WTSActive
            WTSConnected
            WTSConnectQuery
            WTSShadow
            WTSDisconnected
            WTSIdle
            WTSListen
            WTSReset
            WTSDown
            WTSInit
        End Enum

        ''' <summary>
        ''' Passed to the query functions as a plain Integer, so each member's position is the
        ''' information class requested; reordering members would query different data.
        ''' </summary>
        Private Enum WTS_INFO_CLASS
            WTSInitialProgram
            WTSApplicationName
            WTSWorkingDirectory
            WTSOEMId
            WTSSessionId
            WTSUserName
            WTSWinStationName
            WTSDomainName
            WTSConnectState
            WTSClientBuildNumber
            WTSClientName
            WTSClientDirectory
            WTSClientProductId
            WTSClientHardwareId
            WTSClientAddress
            WTSClientDisplay
            WTSClientProtocolType
            WTSIdleTime
            WTSLogonTime
            WTSIncomingBytes
            WTSOutgoingBytes
            WTSIncomingFrames
            WTSOutgoingFrames
        End Enum

        ''' <summary>
        ''' Marshals the returned buffer as a wide string, so the name queries receive text directly
        ''' in a String variable.
        ''' </summary>
        Private Declare Function WTSQuerySessionInformation Lib "WtsApi32.dll" Alias _
        "WTSQuerySessionInformationW" (ByVal hServer As Integer, _
        ByVal SessionId As Integer, ByVal WTSInfoClass As Integer, _
        <MarshalAs(UnmanagedType.LPWStr)> ByRef ppBuffer As String, ByRef pCount As Integer) As Boolean

        ''' <summary>
        ''' Same export, but returns the raw buffer pointer; it is used for the client address,
        ''' which is a structure, and the pointer must be released with WTSFreeMemory.
        ''' </summary>
        Private Declare Function WTSQuerySessionInformation2 Lib "WtsApi32.dll" Alias _
        "WTSQuerySessionInformationW" (ByVal hServer As Integer, _
        ByVal SessionId As Integer, ByVal WTSInfoClass As Integer, _
        ByRef ppBuffer As IntPtr, ByRef pCount As Integer) As Boolean


        ''' <summary>
        ''' Maps a process id to its Terminal Services session id; GetSessions calls it for the
        ''' current process.
        ''' </summary>
        Private Declare Function ProcessIdToSessionId Lib "Kernel32.dll" ( _
                         ByVal processID As Integer, ByRef sessionID As Integer) As Boolean
        Private Declare Function WTSGetActiveConsoleSessionId Lib "Kernel32.dll" _
                        () As Integer
#End Region


        ''' <summary>
        ''' Mirrors the native client address layout: an integer family followed by a 20-byte inline
        ''' array; SizeConst lets PtrToStructure copy those bytes into Address.
        ''' </summary>
        Private Structure _WTS_CLIENT_ADDRESS
            Dim AddressFamily As Integer
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=20)> _
            Public Address() As Byte
        End Structure


        ''' <summary>
        ''' Result filled by GetSessions. Address must already hold at least six elements, because
        ''' indexes 2 to 5 are written; WTSStatus and AddressFamily are never set there.
        ''' </summary>
        Friend Structure WTS_CLIENT_INFO
            Dim WTSStatus As Boolean
            Dim WTSUserName As String
            Dim WTSStationName As String
            Dim WTSDomainName As String
            Dim WTSClientName As String
            Dim AddressFamily As Integer
            Dim Address() As Byte
        End Structure

        ''' <summary>
        ''' Readable copy of one enumerated session, with the state turned into text by
        ''' GetConnectionState.
        ''' </summary>
        Friend Structure strSessionsInfo
            Dim SessionID As Integer 'Session unique ID.
            Dim StationName As String 'Name of the Windows service station.
            Dim ConnectionState As String 'Session connection state description.
        End Structure

#Region "               Session Enumaration "

        ''' <summary>
        ''' Sequential layout with CharSet Auto, so pWinStationName is read as a string pointer in
        ''' the same character set as the Auto-declared WTSEnumerateSessions.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
        Private Structure WTS_SESSION_INFO
            Public SessionID As Integer
            Public pWinStationName As String
            Public State As WTS_CONNECTSTATE_CLASS
        End Structure


        ''' <summary>
        ''' Returns nonzero on success, with ppSessionInfo pointing at pCount consecutive
        ''' WTS_SESSION_INFO records that must be freed with WTSFreeMemory.
        ''' </summary>
        Private Declare Auto Function WTSEnumerateSessions Lib "wtsapi32.dll" _
        Alias "WTSEnumerateSessions" (ByVal hServer As IntPtr, <MarshalAs(UnmanagedType.U4)> _
         ByVal Reserved As Int32, <MarshalAs(UnmanagedType.U4)> ByVal Vesrion As Int32, _
         ByRef ppSessionInfo As IntPtr, <MarshalAs(UnmanagedType.U4)> ByRef pCount As Int32) As Integer

        ''' <summary>
        ''' A zero handle means the server could not be opened; GetSessions checks for it before any
        ''' other call.
        ''' </summary>
        Private Declare Auto Function WTSOpenServer Lib "wtsapi32.dll" _
        Alias "WTSOpenServer" (ByVal pServerName As String) As IntPtr

        Private Declare Auto Sub WTSCloseServer Lib "wtsapi32.dll" _
        Alias "WTSCloseServer" (ByVal hServer As IntPtr)

        ''' <summary>
        ''' With an Out array as destination, the block copy lands the native process records
        ''' directly into the managed WTS_PROCESS_INFO array.
        ''' </summary>
        Private Declare Sub RtlMoveMemory Lib "kernel32" (<Out()> ByVal Destination() As WTS_PROCESS_INFO, _
        ByVal Source As IntPtr, ByVal Length As Integer)

        Private Declare Function GetCurrentProcessId Lib "kernel32" () As Integer

        ''' <summary>
        ''' ANSI export whose records are read as WTS_PROCESS_INFO; TerminalServerSessionId passes
        ''' handle 0 and version 1.
        ''' </summary>
        Private Declare Function WTSEnumerateProcesses Lib "wtsapi32.dll" Alias _
         "WTSEnumerateProcessesA" ( _
         ByVal hServer As Integer, _
         ByVal Reserved As Integer, _
         ByVal Version As Integer, _
         ByRef ppProcessInfo As IntPtr, _
         ByRef pCount As Integer) _
         As Integer

        Private Declare Sub WTSFreeMemory Lib "wtsapi32.dll" (ByVal pMemory As IntPtr)

#End Region

        ''' <summary>
        ''' Four Int32 fields, 16 bytes per record; both name and SID are kept as raw 4-byte pointer
        ''' values and never dereferenced.
        ''' </summary>
        Private Structure WTS_PROCESS_INFO
            Dim SessionID As Int32
            Dim ProcessID As Int32
            Dim pProcessName As Int32
            Dim pUserSid As Int32
        End Structure


        ''' <summary>
        ''' Returns False only when the server cannot be opened. Enumeration errors are rethrown as
        ''' a new Exception carrying the message, and the later queries fill ClientInfo field by
        ''' field.
        ''' </summary>
        Friend Function GetSessions(ByVal ServerName As String, ByRef ClientInfo As WTS_CLIENT_INFO) As Boolean

            Dim BytesReturned As Integer
            Dim hServer As IntPtr
            Dim r As Boolean
            Try

                hServer = WTSOpenServer(ServerName)

                If hServer = IntPtr.Zero Then
                    MessageBox.Show("Terminal Services not running on : " & ServerName)
                    Return False
                End If
                Dim SessionInfo As IntPtr = IntPtr.Zero
                Dim SessionCount As Int32
                Dim Si() As WTS_SESSION_INFO
                Dim i As Int32
                Dim IntPtrIterator As IntPtr
                Try
                    ' Reserved must be 0 and the version 1; SessionCount receives the number of
                    ' records at SessionInfo.
                    Dim retval As Int32 = WTSEnumerateSessions(hServer, CInt(0), CInt(1), SessionInfo, SessionCount)
                    If retval <> 0 Then
                        ReDim Si(SessionCount)
                        For i = 0 To SessionCount - 1
                            ' Records are contiguous, so record i starts at the base plus i times
                            ' the record size; with a 12-byte record, record 2 starts 24 bytes
                            ' past SessionInfo.
                            IntPtrIterator = CType((SessionInfo.ToInt32 + (i * Runtime.InteropServices.Marshal.SizeOf(Si(i)))), IntPtr)
                            Si(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(IntPtrIterator, GetType(WTS_SESSION_INFO)), WTS_SESSION_INFO)
                        Next

                        ' PtrToStructure has already copied the station names into managed
                        ' strings, so the native buffer can be freed; zeroing the pointer keeps
                        ' the catch block below from freeing it again.
                        WTSFreeMemory(SessionInfo)
                        SessionInfo = IntPtr.Zero

                        Dim sessionsinfo(Si.GetUpperBound(0)) As strSessionsInfo
                        For i = 0 To sessionsinfo.GetUpperBound(0)
                            sessionsinfo(i).SessionID = Si(i).SessionID
                            sessionsinfo(i).StationName = Si(i).pWinStationName
                            sessionsinfo(i).ConnectionState = GetConnectionState(Si(i).State)
                        Next
                        ReDim Si(-1)
                    Else
                        Throw New ApplicationException("No data retruned")
                    End If


                Catch ex As Exception
                    ' Joins the exception text and the last Win32 error code on separate lines
                    ' before rethrowing.
                    Dim msg As String = ex.Message & Chr(13) & Chr(10) & Runtime.InteropServices.Marshal.GetLastWin32Error
                    If SessionInfo <> IntPtr.Zero Then WTSFreeMemory(SessionInfo)
                    Throw New Exception(msg)

                End Try
            Catch ex As Exception
                ' Closes the server handle only on failure; on success the handle stays open for
                ' the session queries below and is closed at the end.
                If hServer <> IntPtr.Zero Then WTSCloseServer(hServer)
                Throw New Exception(ex.Message)
            Finally
            End Try

            Dim L, sessid As Integer

            ' The queries below target the current process's session, not any of the enumerated
            ' sessions.
            L = GetCurrentProcessId()

            sessid = 0
            Dim x As Boolean = ProcessIdToSessionId(L, sessid)

            If x = False Then
                MessageBox.Show("Error: ProcessIdToSessionId")
            End If
            Dim Q As String = "" 'receives output from WTSQuerySessionInformation
            Dim TS As Boolean
            TS = False

            ' Station, client name and the four address bytes are reset, so a console session or a
            ' failed query leaves them empty or zero; user and domain names are not reset.
            ClientInfo.WTSStationName = ""
            ClientInfo.WTSClientName = ""
            ClientInfo.Address(2) = 0
            ClientInfo.Address(3) = 0
            ClientInfo.Address(4) = 0
            ClientInfo.Address(5) = 0

            ' Q is reused by every query, and each field is assigned only when its query returns
            ' True.
            r = WTSQuerySessionInformation(hServer, sessid, WTS_INFO_CLASS.WTSUserName, Q, BytesReturned)
            If r Then ClientInfo.WTSUserName = Q
            r = WTSQuerySessionInformation(hServer, sessid, WTS_INFO_CLASS.WTSWinStationName, Q, BytesReturned)
            If r Then ClientInfo.WTSStationName = Q
            r = WTSQuerySessionInformation(hServer, sessid, WTS_INFO_CLASS.WTSDomainName, Q, BytesReturned)
            If r Then ClientInfo.WTSDomainName = Q

            ' Client name and address are queried only for sessions whose station name is not
            ' Console.
            If ClientInfo.WTSStationName <> "Console" Then
                r = WTSQuerySessionInformation(hServer, sessid, WTS_INFO_CLASS.WTSClientName, Q, BytesReturned)
                If r Then ClientInfo.WTSClientName = Q
                Dim C As _WTS_CLIENT_ADDRESS
                Dim Pt As IntPtr
                r = WTSQuerySessionInformation2(hServer, sessid, WTS_INFO_CLASS.WTSClientAddress, Pt, BytesReturned)
                If r Then
                    ' Copies the 20 address bytes, of which bytes 2 to 5 are kept; if they are
                    ' 192, 168, 1 and 10, prueba shows 192.168.1.10.
                    C = CType(Runtime.InteropServices.Marshal.PtrToStructure(Pt, C.GetType), _WTS_CLIENT_ADDRESS)
                    ClientInfo.Address(2) = C.Address(2)
                    ClientInfo.Address(3) = C.Address(3)
                    ClientInfo.Address(4) = C.Address(4)
                    ClientInfo.Address(5) = C.Address(5)

                    WTSFreeMemory(Pt)
                End If
            End If
            WTSCloseServer(hServer)
            Return True

        End Function

        ''' <summary>
        ''' Turns a session state into display text; any value outside the ten members falls to
        ''' "Unknown connect state".
        ''' </summary>
        Private Function GetConnectionState(ByVal State As WTS_CONNECTSTATE_CLASS) As String
            Select Case State
                Case WTS_CONNECTSTATE_CLASS.WTSActive
                    Return "Active"
                Case WTS_CONNECTSTATE_CLASS.WTSConnected
                    Return "Connected"
                Case WTS_CONNECTSTATE_CLASS.WTSConnectQuery
                    Return "Query"
                Case WTS_CONNECTSTATE_CLASS.WTSDisconnected
                    Return "Disconnected"
                Case WTS_CONNECTSTATE_CLASS.WTSDown
                    Return "Down"
                Case WTS_CONNECTSTATE_CLASS.WTSIdle
                    Return "Idle"
                Case WTS_CONNECTSTATE_CLASS.WTSInit
                    Return "Initializing."
                Case WTS_CONNECTSTATE_CLASS.WTSListen
                    Return "Listen"
                Case WTS_CONNECTSTATE_CLASS.WTSReset
                    Return "reset"
                Case WTS_CONNECTSTATE_CLASS.WTSShadow
                    Return "Shadowing"
                Case Else
                    Return "Unknown connect state"
            End Select
        End Function


        ''' <summary>
        ''' Returns the session id of the record whose ProcessID equals the current process id; -1
        ''' when enumeration fails, -2 on an exception, -3 when no record matches. mySessionID
        ''' actually holds the process id.
        ''' </summary>
        Function TerminalServerSessionId() As Long

            Dim NumProcesses As Int32
            Dim p As IntPtr = New IntPtr
            Dim pWork As IntPtr
            Dim t() As WTS_PROCESS_INFO
            Dim i As Int16
            Dim mySessionID As Long

            Try



                If WTSEnumerateProcesses(0, 0, 1, p, NumProcesses) Then
                    mySessionID = GetCurrentProcessId()

                    pWork = p
                    ReDim t(NumProcesses - 1)
                    ' Copies all records in one block: Len of the 16-byte record times the count,
                    ' so 50 processes copy 800 bytes.
                    RtlMoveMemory(t, pWork, NumProcesses * Len(t(0)))
                    For i = 0 To NumProcesses - 1
                        If t(i).ProcessID = mySessionID Then
                            ' Frees the native buffer before returning, since the match ends the
                            ' loop early.
                            WTSFreeMemory(p)
                            Return t(i).SessionID
                        End If
                    Next
                    WTSFreeMemory(p)
                Else
                    Return -1
                End If

            Catch ex As Exception
                Return -2
            End Try

            Return -3

        End Function

        ''' <summary>
        ''' Demonstrates GetSessions: New Byte(20) gives indexes 0 to 20, enough for the writes at
        ''' indexes 2 to 5; the result is shown in a message box.
        ''' </summary>
        Sub prueba()
            Dim ClientInfo As WTS_CLIENT_INFO
            ClientInfo.Address = New Byte(20) {}
            Dim ServerName As String = ""
            If GetSessions(ServerName, ClientInfo) Then
                Dim MSG As String = "User Name: " & ClientInfo.WTSUserName
                MSG += Chr(13) & Chr(10) & "Station Name: " & ClientInfo.WTSStationName
                MSG += Chr(13) & Chr(10) & "Domain Name: " & ClientInfo.WTSDomainName
                If ClientInfo.WTSStationName <> "Console" Then
                    MSG += Chr(13) & Chr(10) & "Client Name: " & ClientInfo.WTSClientName
                    MSG += Chr(13) & Chr(10) & "Client IP: " & ClientInfo.Address(2) & "." & ClientInfo.Address(3) & "." & ClientInfo.Address(4) & "." & ClientInfo.Address(5)
                End If
                MessageBox.Show(MSG)
            End If

        End Sub

        ''' <summary>
        ''' Reads the time from prTIME_SERVER. When FechayHora is False, the value is formatted as
        ''' dd/MM/yyyy text and converted back to Date, so the time becomes midnight; after an
        ''' exception the function returns the default Date.
        ''' </summary>
        Function DEVOLVER_FECHA_SERVER(Optional ByVal FechayHora As Boolean = False) As Date
            Dim PA As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados
            Dim DTPV As Date
            Try
                If FechayHora Then
                    DTPV = PA.prTIME_SERVER() ' Fecha con Hora.
                Else
                    DTPV = String.Format("{0:dd/MM/yyyy}", PA.prTIME_SERVER()) ' Solo Fecha.
                End If

                If Not PA Is Nothing Then
                    PA = Nothing
                End If

                Return DTPV

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_FECHA_SERVER", Err.Number, Err.Description, True, False)
                Err.Clear()
                If Not PA Is Nothing Then
                    PA = Nothing
                End If
            End Try
        End Function

        ''' <summary>
        ''' Appends one asterisk for each value from the length up to 11 inclusive: a 5-character
        ''' string gets 7 and ends with 12 characters, while a 15-character string is clamped and
        ''' gets one, ending with 16.
        ''' </summary>
        Function CompletarCadena(ByVal cadena As String) As String

            ' Completa una cadena hasta 11 caracteres.

            Dim i, tamano As Integer

            tamano = Len(cadena)

            If tamano > 11 Then
                tamano = 11
            End If

            For i = tamano To 11
                cadena = (cadena & "*")
            Next i

            CompletarCadena = cadena

        End Function

        ''' <summary>
        ''' Executes Criterio as SQL text and counts the rows of the first result table by loading
        ''' them all; after an error it returns 0.
        ''' </summary>
        Function DevolverCantidadRegistros(ByVal Criterio As String) As Long

            Dim MySQLConnection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim MySQLAdapter As New SqlClient.SqlDataAdapter(Criterio, MySQLConnection)
            Dim MyDataSet As New DataSet

            Try

                MySQLConnection.Open()
                MySQLAdapter.Fill(MyDataSet)

                Dim MyDataTable As DataTable = MyDataSet.Tables(0)
                Dim Cantidad As Long = MyDataTable.Rows.Count
                MyDataTable = Nothing
                MyDataSet = Nothing
                MySQLAdapter = Nothing
                MySQLConnection.Close()
                MySQLConnection = Nothing

                Return Cantidad

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("DevolverCantidadRegistros", Err.Number, Err.Description, True, False)
                If MySQLConnection IsNot Nothing Then MySQLConnection.Close()
                Err.Clear()
            End Try

        End Function

        ''' <summary>
        ''' Returns the EMPRESAGRUPO column of the first row matching PIDC and PIDS,
        ''' "DESCONOCIDA/DESCONOCIDA" when nothing matches, or an empty string when the connection
        ''' or query fails.
        ''' </summary>
        Function DEVOLVER_EMPRESA_GRUPO() As String

            'Esta funcion devuelve el nombre de la empresa perteneciente al servidor y bade de datos configuradas 
            'en el archivo de configuración del SGA.

            Dim EMPRESAGRUPO As String = ""
            Dim Criterio As String = "select * from [VISTA SUCURSALES] WHERE PIDC = @PIDC and PIDS = @PIDS"
            Dim MySQLConnection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim MySQLAdapter As New SqlClient.SqlDataAdapter(Criterio, MySQLConnection)
            ' If() turns a Nothing identifier into an empty string before it becomes a parameter
            ' value.
            MySQLAdapter.SelectCommand.Parameters.AddWithValue("@PIDC", If(USR_VariablesGlobalesProyecto.PIDC, ""))
            MySQLAdapter.SelectCommand.Parameters.AddWithValue("@PIDS", If(USR_VariablesGlobalesProyecto.PIDS, ""))
            Dim MyDataSet As New DataSet("consulta")

            Try

                ' A failed Open is reported here without leaving the function; the State check
                ' below then skips the query.
                Try
                    MySQLConnection.Open()
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_EMPRESA_GRUPO", Err.Number, ex.Message, True, False)
                End Try

                If MySQLConnection.State = ConnectionState.Open Then
                    Try
                        MySQLAdapter.Fill(MyDataSet, "consulta")
                        MySQLConnection.Close()

                        If MyDataSet.Tables("consulta").Rows.Count <= 0 Then
                            EMPRESAGRUPO = "DESCONOCIDA/DESCONOCIDA"
                            ' Leaves the inner Try, skipping the column read so the
                            ' unknown-company text is kept.
                            Exit Try
                        End If

                        EMPRESAGRUPO = MyDataSet.Tables("consulta").Rows(0).Item("EMPRESAGRUPO").ToString

                    Catch ex As Exception
                        KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_EMPRESA_GRUPO", Err.Number, ex.Message, True, False)
                        MySQLConnection.Close()
                    End Try
                End If

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_EMPRESA_GRUPO", Err.Number, Err.Description, True, False)
                Err.Clear()
            End Try

            Return EMPRESAGRUPO

        End Function

        ''' <summary>
        ''' Runs CRITERIO and reads the TAS column of the first row. With no rows it returns the
        ''' current time minus ten days, with seconds dropped.
        ''' </summary>
        Function DEVOLVER_TAS(ByVal CRITERIO As String) As Date

            Dim MySQLConnection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim MySQLAdapter As New SqlClient.SqlDataAdapter(CRITERIO, MySQLConnection)
            Dim MyDataSet As New DataSet

            Try

                ' Fill opens and closes the closed connection on its own, so no explicit Open is
                ' needed here.
                MySQLAdapter.Fill(MyDataSet)

                Dim MyDataTable As DataTable = MyDataSet.Tables(0)

                If MyDataTable.Rows.Count <= 0 Then
                    Dim d As Date = Now.AddDays(-10)
                    Return New Date(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0)
                End If

                ' An empty TAS yields the current time formatted as Long Time text and converted
                ' back to Date, keeping only the time of day.
                If MyDataTable.Rows(0).Item("TAS").ToString = "" Then
                    Return Format(Now, "Long Time")
                End If

                Dim Date1 As Date = MyDataTable.Rows(0).Item("TAS").ToString
                Dim Formato As String = "Long Time"
                ' The stored stamp goes through the same Long Time text round trip, so the date
                ' part is lost.
                Dim TAS As Date = Format(Date1, Formato)
                MyDataTable = Nothing
                MyDataSet = Nothing
                MySQLAdapter = Nothing
                MySQLConnection.Close()
                MySQLConnection = Nothing
                Return TAS

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_TAS", Err.Number, Err.Description, True, False)
                Err.Clear()
            End Try

        End Function

        ''' <summary>
        ''' Deletes each [CONEXIONES] row whose TAS differs from the server time by more than
        ''' MinutosTAS + 1 minutes, in either direction. It returns True once the pass ends,
        ''' including an empty table, and the default False after an error.
        ''' </summary>
        Function LIMPIAR_CONEXIONES_BASURA() As Boolean

            '	Función que elimina en la Tabla [SGA AD $ Args] aquellos registros cuya Marca de tiempo (TAS) tiene una diferencia
            'de 2 minutos respecto de la Marca de tiempo actual.
            '	Es necesaria para mantener bien limpia la tabla y para conocer los usuarios que se encuentran conectados
            'sumários concretos.

            Dim cn As SqlClient.SqlConnection = Nothing
            Try
                'Limpieza de la tabla de conexiones
                cn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                Dim da As New SqlClient.SqlDataAdapter("Select * from [CONEXIONES]", cn)
                Dim ds As New DataSet
                Dim i As Integer
                Dim sSQL As String
                Dim Fecha_TAS As Date
                Dim sw_BORRADO_TOTAL As Boolean = False

                ' Fill works with the closed connection; the explicit Open after it is needed
                ' because the delete command runs directly on cn.
                da.Fill(ds)

                cn.Open()

                Dim dt As DataTable
                dt = ds.Tables(0)

                If dt.Rows.Count <= 0 Then

                    sw_BORRADO_TOTAL = True

                Else

                    ' Borrado por Timing de la Tabla [CONEXIONES].
                    If Not IsDBNull(dt.Rows(0)("TAS")) Then

                        If IsDBNull(dt.Rows(i)("TAS")) Then Stop

                        ' i is still 0 here, so Fecha_TAS starts from the first row's stamp.
                        Fecha_TAS = dt.Rows(i)("TAS")

                        For i = 0 To dt.Rows.Count - 1

                            ' A row with a null TAS keeps the previous row's stamp and is judged
                            ' by it.
                            If Not IsDBNull(dt.Rows(i)("TAS")) Then Fecha_TAS = dt.Rows(i)("TAS")

                            ' DateDiff counts minute boundaries, and the server time is fetched
                            ' again for every row. With MinutosTAS at 2 the limit is 3, so a row 4
                            ' minutes off is deleted and one 3 minutes off is kept.
                            If Math.Abs(DateDiff("n", DEVOLVER_FECHA_SERVER(True), Fecha_TAS)) > USR_VariablesGlobalesProyecto.MinutosTAS + 1 Then

                                sSQL = "delete [CONEXIONES] where ID_CONEXION = @ID_CONEXION"

                                da.DeleteCommand = cn.CreateCommand
                                da.DeleteCommand.CommandText = sSQL
                                da.DeleteCommand.Parameters.AddWithValue("@ID_CONEXION", dt.Rows(i)("ID_CONEXION"))

                                ' The delete runs immediately against the database by ID_CONEXION;
                                ' the DataSet rows themselves are not marked as deleted.
                                da.DeleteCommand.ExecuteNonQuery()
                                da.Update(ds)

                            End If

                        Next i

                    End If

                    ' Borrado por Timing de la Tabla [CONEXIONES].
                    sw_BORRADO_TOTAL = True

                End If

                dt = Nothing
                ds = Nothing
                da = Nothing
                cn.Close()
                cn = Nothing

                Return sw_BORRADO_TOTAL

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("LIMPIAR_CONEXIONES_BASURA", Err.Number, Err.Description, True, False)

                If Err.Number = -2147467259 Then
                    Err.Clear()
                End If
                Err.Clear()
                If cn IsNot Nothing Then cn.Close()

            End Try

        End Function

        ''' <summary>
        ''' Picks the environment from GetSystemMetrics: any nonzero result selects
        ''' TERMINAL_SERVISES, and zero selects ESCRITORIO_NORMAL.
        ''' </summary>
        Function DevolverEntornoTS() As Integer

            ' Devuelve el entorno de ejecución en que se encuentra la aplicación.
            ' 1 Escritorio Normal.
            ' 2 Terminal Services

            If GetSystemMetrics(SM_REMOTESESSION) Then
                Return USR_Enumeraciones.ENTORNOS_EJECUCION.TERMINAL_SERVISES
            Else
                Return USR_Enumeraciones.ENTORNOS_EJECUCION.ESCRITORIO_NORMAL
            End If

        End Function


    End Class


End Module
