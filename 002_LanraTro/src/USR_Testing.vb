''' <summary>
''' Consistency checks run against the SQL Server database through the Windows-authenticated
''' connection string. The first two functions split the CP table on its CONCEPTO_B flag and check
''' each header's SUBTOTAL against the summed TOTAL of its item rows in the matching detail table.
''' Mismatches are only shown in message boxes. The kardex functions compare each tracked article's
''' EXISTENCIA_REAL with inflows minus outflows from the kardex view. They post an adjusting
''' movement when the two differ. Every function reports exceptions through PROCESAR_ERROR and
''' returns a failure value instead of throwing.
''' </summary>
Module USR_Testing

#Region "CONTROL CP"

    ''' <summary>
    ''' Checks CP headers whose CONCEPTO_B is not 1 against their rows in CP ITEMS, with the header
    ''' ID taken from the first column. It returns True even when mismatches were shown; False means
    ''' an exception occurred.
    ''' </summary>
    Function CONTROL_CP_ARTICULOS() As Boolean
        Dim oCnnCp As SqlClient.SqlConnection = Nothing
        Try
            oCnnCp = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim oCmdCp As New SqlClient.SqlCommand

            oCnnCp.Open()

            oCmdCp = New SqlClient.SqlCommand("Select * from [CP] WHERE CONCEPTO_B <> 1", oCnnCp)
            Dim drCp As SqlClient.SqlDataReader
            drCp = oCmdCp.ExecuteReader

            If drCp.HasRows = True Then
                While drCp.Read
                    ' Both sides are rounded to two decimals before taking absolute values, so
                    ' only the magnitude is compared. For example, a header SUBTOTAL of -10.004
                    ' and an item sum of 10.00 count as equal. On a mismatch the sum query runs a
                    ' second time to build the message.
                    If Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where ID_CP=" & drCp.Item(0).ToString()), 2)) <> Math.Abs(Math.Round(CDbl(drCp.Item("SUBTOTAL")), 2)) Then
                        MsgBox(CStr(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where ID_CP=" & drCp.Item(0).ToString())) & " --- " & drCp.Item("SUBTOTAL") & " ID > " & drCp.Item(0))
                    End If

                End While

            End If

            oCnnCp.Close()
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("CONTROL_CP_ARTICULOS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Also closes the connection when the query or a message step throws, because the
            ' normal close above is skipped on that path.
            If oCnnCp IsNot Nothing Then oCnnCp.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same check as CONTROL_CP_ARTICULOS for the complementary set of headers (CONCEPTO_B = 1),
    ''' summed from CP ITEMS CONCEPTO instead.
    ''' </summary>
    Function CONTROL_CP_CONCEPTO() As Boolean
        Dim oCnnCp As SqlClient.SqlConnection = Nothing
        Try
            oCnnCp = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim oCmdCp As New SqlClient.SqlCommand

            oCnnCp.Open()

            oCmdCp = New SqlClient.SqlCommand("Select * from [CP] WHERE CONCEPTO_B = 1", oCnnCp)
            Dim drCp As SqlClient.SqlDataReader
            drCp = oCmdCp.ExecuteReader

            If drCp.HasRows = True Then
                While drCp.Read
                    If Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS CONCEPTO] where ID_CP=" & drCp.Item(0).ToString()), 2)) <> Math.Abs(Math.Round(CDbl(drCp.Item("SUBTOTAL")), 2)) Then
                        MsgBox(CStr(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS CONCEPTO] where ID_CP=" & drCp.Item(0).ToString())) & " --- " & drCp.Item("SUBTOTAL") & " ID > " & drCp.Item(0))
                    End If

                End While

            End If

            oCnnCp.Close()
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("CONTROL_CP_CONCEPTO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If oCnnCp IsNot Nothing Then oCnnCp.Close()
        End Try
    End Function

#End Region

#Region "CONTROL DE EXISTENCIAS KARDEX"

    ''' <summary>
    ''' Stock from the kardex is the sum of TIPO 'I' quantities minus the sum of TIPO 'E'
    ''' quantities. For example, inputs of 15 and outputs of 4 give 11.
    ''' </summary>
    Function EXISTENCIA_KARDEX_TOTAL(ByVal IdArticulo As String) As Double
        Try
            ' The id goes through CLng before it is put into the SQL text, so a non-numeric id
            ' throws here and the function returns -9999.
            Dim idValidado As String = CStr(CLng(IdArticulo))
            Return USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA KARDEX] where ID_ARTICULO=" & idValidado & " and TIPO='I'") _
            - USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA KARDEX] where ID_ARTICULO=" & idValidado & " and TIPO='E'")
        Catch ex As Exception
            PROCESAR_ERROR("EXISTENCIA_KARDEX_TOTAL", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            ' CONTROL_EXISTENCIA_REAL_VS_KARDEX treats this value as a failed lookup.
            Return -9999
        End Try
    End Function

    ''' <summary>
    ''' Posts a correcting kardex movement for every article with KARDEX_B = 1 whose real stock
    ''' differs from the kardex total. The difference is passed as the quantity, and the sign
    ''' decides the fourth argument.
    ''' </summary>
    Function CONTROL_EXISTENCIA_REAL_VS_KARDEX() As Boolean
        Dim oCnn As SqlClient.SqlConnection = Nothing
        Try
            oCnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim oCmd As New SqlClient.SqlCommand
            oCnn.Open()
            oCmd = New SqlClient.SqlCommand("Select ID_ARTICULO,EXISTENCIA_REAL,KARDEX_B from [ARTICULOS] WHERE KARDEX_B=1 ORDER BY ID_ARTICULO", oCnn)
            Dim dr As SqlClient.SqlDataReader
            Dim existenciaReal As Double
            Dim existenciaKardex As Double
            Dim diferencia As Double
            dr = oCmd.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read
                    existenciaReal = CDbl(dr.Item("EXISTENCIA_REAL"))

                    existenciaKardex = EXISTENCIA_KARDEX_TOTAL(CStr(dr.Item("ID_ARTICULO")))
                    ' A failed lookup is turned into a difference of 0, so no adjustment is posted
                    ' for that article.
                    diferencia = If(existenciaKardex = -9999, 0, existenciaReal - existenciaKardex)
                    Select Case diferencia
                        Case 0
                        ' For example, real stock 8 against a kardex total of 11 gives -3. That
                        ' posts a quantity of -3 with the fourth argument True; a positive
                        ' difference passes False.
                        Case Is < 0
                            MOVIMIENTO_KARDEX(CStr(dr.Item("ID_ARTICULO")), existenciaReal - existenciaKardex _
                                              , "SIS-X-0000-00000000", True, "Ajuste Sistema", False, 0, 1, "", 0, "0", False)
                        Case Is > 0
                            MOVIMIENTO_KARDEX(CStr(dr.Item("ID_ARTICULO")), existenciaReal - existenciaKardex _
                                              , "SIS-X-0000-00000000", False, "Ajuste Sistema", False, 0, 1, "", 0, "0", False)
                    End Select
                End While
            End If
            oCnn.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("CONTROL_EXISTENCIA_REAL_VS_KARDEX", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If oCnn IsNot Nothing Then oCnn.Close()
        End Try
    End Function

#End Region


End Module
