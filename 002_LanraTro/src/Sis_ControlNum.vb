''' <summary>
''' Keeps document numbers in the [CONTROL NUM] table, keyed by a Clave and a Nro. CONTROL_NUM
''' reserves a pair: it returns False if the pair already exists, otherwise it inserts the pair with
''' the active user id and returns True. LIBERAR_NUM deletes a pair so it can be reserved again.
''' DEVOLUCION_PROXIMO_NRO_COMPROBANTE proposes the next number for a document type from its newest
''' stored document, falling back to CONTROL_CLAVE when none exists.
''' </summary>
Module Sis_ControlNum

    Public Function CONTROL_NUM(ByVal Clave As String, ByVal Nro As String) As Boolean
        Dim cnn As New sqlclient.SqlConnection(CadenaConexionSQLWindows) 'Creamos la conexioón con la BD
        Dim ds As New DataSet
        Try
            Dim da As New sqlclient.SqlDataAdapter("Select * from [CONTROL NUM] where CLAVE='" & Replace(Clave, "'", "''") & "' and NRO='" & Replace(Nro, "'", "''") & "'", cnn)
            da.Fill(ds)
            With ds.Tables(0)
                ' Any matching row means another reservation already holds this number, so it
                ' returns False without inserting.
                If .Rows.Count > 0 Then
                    Return False
                End If
            End With
            If EJECUTAR_SQL("insert into [CONTROL NUM] (ID_USUARIO,CLAVE,NRO) values (" & CInt(IdUsuarioActivo) & ",'" & Replace(Clave, "'", "''") & "','" & Replace(Nro, "'", "''") & "')") = False Then
                Return False
            End If
            ' True is set only after both the lookup and the insert succeeded.
            CONTROL_NUM = True
            ds = Nothing
            da = Nothing
            cnn.Close()
            cnn = Nothing
        Catch
            ' Any exception is reported through PROCESAR_ERROR and the reservation counts as
            ' failed.
            PROCESAR_ERROR("CONTROL_NUM", Err.Number, Err.Description, True, False)
            Err.Clear()
            CONTROL_NUM = False
        End Try
    End Function

    Public Function LIBERAR_NUM(ByVal Clave As String, ByVal Nro As String) As Boolean
        Try
            If EJECUTAR_SQL("delete from [CONTROL NUM] where CLAVE='" & Replace(Clave, "'", "''") & "' AND NRO='" & Replace(Nro, "'", "''") & "'") = False Then Return False
            LIBERAR_NUM = True
        Catch
            PROCESAR_ERROR("LIBERAR_NUM", Err.Number, Err.Description, True, False)
            Err.Clear()
            LIBERAR_NUM = False
        End Try
    End Function

    Public Function DEVOLUCION_PROXIMO_NRO_COMPROBANTE(ByVal NombreComprobante As String) As Integer

        Dim cnn As New sqlclient.SqlConnection(CadenaConexionSQLWindows) 'Creamos la conexioón con la BD
        Dim ds As New DataSet

        Dim Nro As Integer = 0

        Try

            Dim SQL As String = ""
            Dim Clave As String = ""

            ' Matching is done on the upper-cased name, so "cin" also selects the CIN query. The
            ' stock kinds share table [CS], are told apart by ID_TC and take the newest row by
            ' ID_CS, while the remito tables take the highest NRO. A name matching no case leaves
            ' SQL and Clave empty.
            Select Case NombreComprobante.ToUpper
            Case "REMITO COMPRAS"
                SQL = "SELECT TOP 1 ID_RP,NRO FROM [REM PROV] WHERE NRO > 0 ORDER BY NRO DESC" : Clave = "NRO_RP"
            Case "CIN"
                SQL = "SELECT TOP 1 ID_CS,NRO,ID_TC FROM [CS] WHERE ID_TC=20 AND NRO > 0 ORDER BY ID_CS DESC" : Clave = "NRO_CIN"
            Case "AJU"
                SQL = "SELECT TOP 1 ID_CS,NRO,ID_TC FROM [CS] WHERE ID_TC=24 AND NRO > 0 ORDER BY ID_CS DESC" : Clave = "NRO_AJU"
            Case "ENT"
                SQL = "SELECT TOP 1 ID_CS,NRO,ID_TC FROM [CS] WHERE ID_TC=22 AND NRO > 0 ORDER BY ID_CS DESC" : Clave = "NRO_ENT"
            Case "SAL"
                SQL = "SELECT TOP 1 ID_CS,NRO,ID_TC FROM [CS] WHERE ID_TC=21 AND NRO > 0 ORDER BY ID_CS DESC" : Clave = "NRO_SAL"
            Case "TRA"
                SQL = "SELECT TOP 1 ID_CS,NRO,ID_TC FROM [CS] WHERE ID_TC=23 AND NRO > 0 ORDER BY ID_CS DESC" : Clave = "NRO_TRA"
            Case "REMITOS"
                SQL = "SELECT TOP 1 ID_REM,NRO FROM [REM] WHERE NRO > 0 ORDER BY NRO DESC" : Clave = "NRO_REM"
            End Select

            Dim da As New sqlclient.SqlDataAdapter(SQL, cnn)

            da.Fill(ds)

            With ds.Tables(0)
                If .Rows.Count > 0 Then

                    ' With a newest NRO of 57, the result is 58.
                    Nro = .Rows(0)("NRO")

                Else

                    ' With no document of this kind yet, one is subtracted so that the +1 below
                    ' returns CONTROL_CLAVE's value itself: 100 becomes 99, then 100.
                    Nro = CONTROL_CLAVE(Clave, "N") - 1

                End If
            End With

            ds = Nothing
            da = Nothing
            cnn.Close()
            cnn = Nothing

            DEVOLUCION_PROXIMO_NRO_COMPROBANTE = Nro + 1

        Catch
            ' No result is assigned on this path, so the caller receives the Integer default of 0.
            PROCESAR_ERROR("DEVOLUCION_PROXIMO_NRO_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

    End Function

End Module
