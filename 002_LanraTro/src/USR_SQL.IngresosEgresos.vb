' Builds a per-user income and expense report in table RPT_INGEGR from the cash movements of a
' date range, and creates a missing configuration variable with a default value.
' RPT_INGRESOS_EGRESOS first deletes the active user's old rows. It then reads [VISTA MOV CAJAS]
' in ID_MC order on one connection and copies each movement as a report row. For the first
' movement of each "Cobro Recibo" receipt it writes a summary row instead, then opens a second
' connection to add one "TR" row per payment value of that receipt whose type is not Cheque,
' Efectivo or Tarjeta Crédito. EXISTE_VARIABLE_CREAR works alone against the VARIABLES table.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.KRN_ManejoDeErrores
Imports System.Data.SqlClient
Partial Module USR_SQL


    Public Function RPT_INGRESOS_EGRESOS(ByVal Desde As String, ByVal Hasta As String) As Boolean
        Dim SqlConex As SqlClient.SqlConnection = Nothing
        Dim SqlComm As SqlClient.SqlCommand
        Dim SqlDatos As SqlClient.SqlDataReader
        Dim Entidad As String
        Dim Egreso As Double
        Dim Ingreso As Double
        Dim Total As Double
        Dim Concepto As String
        Dim Fecha As String
        Dim NumeroReferenciadScrit As Integer
        Dim NumeroReferencia As Integer
        Dim Recibo_Banco As String
        Dim SqlConex2 As SqlClient.SqlConnection = Nothing
        Try

            ' The bounds are passed as strings, so the range runs from "X 00:00:00" up to "Y
            ' 23:59:59". This takes in every movement on the last day, not just those at midnight.
            Desde = Desde + " 00:00:00"
            Hasta = Hasta + " 23:59:59"

            Total = 0
            ' Starts at -1 so that it differs from every receipt number, and the first "Cobro
            ' Recibo" row is expanded.
            NumeroReferenciadScrit = -1

            ' Report rows are keyed by ID_USUARIO, so only the active user's earlier report is
            ' cleared. If the delete fails, the function shows a message and stops before opening
            ' any connection.
            If EJECUTAR_SQL("delete from [RPT_INGEGR] where ID_USUARIO=" & IdUsuarioActivo) Then
            Else
                MsgBox("Error de borrado")
                Return False
            End If
         
            System.Threading.Thread.Sleep(500)

            SqlConex = New SqlConnection(CadenaConexionSQLWindows)
            SqlComm = New SqlCommand
            SqlConex.Open()

            ' Ordering by ID_MC matters here. A receipt is expanded again if another receipt's
            ' "Cobro Recibo" row comes between two of its rows, because only the last expanded
            ' receipt number is remembered.
            SqlComm = New SqlClient.SqlCommand("Select * from [VISTA MOV CAJAS] where FECHA >= @Desde and FECHA <= @Hasta order by ID_MC", SqlConex)
            SqlComm.Parameters.AddWithValue("@Desde", Desde)
            SqlComm.Parameters.AddWithValue("@Hasta", Hasta)
            SqlDatos = SqlComm.ExecuteReader
            While SqlDatos.Read
                Concepto = SqlDatos("CONCEPTO")
                Ingreso = SqlDatos("INGRESO")
                Egreso = SqlDatos("EGRESO")
                ' Total is used only by the summary row, so a movement with INGRESO 150 and EGRESO
                ' 0 gives 150.
                Total = SqlDatos("INGRESO") + SqlDatos("EGRESO")
                Fecha = FORMATO_FECHA(SqlDatos("FECHA"))
                Dim EsCobroRecibo As Boolean = Concepto.StartsWith("Cobro Recibo")
                ' Characters 11 to 18 of the reference (24 to 31 of the concept) are the receipt
                ' number. If they are not numeric, the conversion throws and the function returns
                ' False.
                If EsCobroRecibo Then NumeroReferencia = Mid(Concepto, 24, 8)
                ' When a row repeats the receipt number just expanded, it goes to the plain-copy
                ' branch instead. That branch reuses the Entidad looked up for that receipt.
                If EsCobroRecibo AndAlso NumeroReferenciadScrit <> NumeroReferencia Then
                    ' "Cobro Recibo " is 13 characters long, so the reference starts at character
                    ' 14. Characters 14 to 32 of the concept are taken as the [VISTA REC]
                    ' reference.
                    Recibo_Banco = Microsoft.VisualBasic.Mid(Concepto, 14, 19)
                    NumeroReferenciadScrit = NumeroReferencia
                    Entidad = DEVOLUCION_PRIMARIA_SQL("Select ENTIDAD,REFERENCIA FROM [VISTA REC] where REFERENCIA='" & Replace(Recibo_Banco, "'", "''") & "'", "ENTIDAD")
                    Concepto = Microsoft.VisualBasic.Mid(Concepto, 1, 31)
                    Try
                        ' The summary row books the combined amount as income: INGRESO and TOTAL
                        ' both get Total and EGRESO gets 0. TP keeps the first two characters of
                        ' the movement's type.
                        If EJECUTAR_SQL("insert into [RPT_INGEGR] (FECHA,ENTIDAD,CONCEPTO,CC,TP,INGRESO,EGRESO,TOTAL,ID_USUARIO) values ('" & Fecha & "','" & _
                                            Replace(Entidad, "'", "''") & "','" & Replace(Concepto, "'", "''") & "','" & SqlDatos("CC") & "','" & _
                                            Mid(SqlDatos("TP"), 1, 2) & "'," & _
                                            FORMATO_IMPORTE(Total) & "," & FORMATO_IMPORTE(0) & "," & FORMATO_IMPORTE(Total) & "," & _
                                            IdUsuarioActivo & ")") Then
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        MsgBox("Error de insert transf " & Err.Description)
                        ' The inner handler shows the error and then rethrows it. The outer Catch
                        ' still logs it and returns False.
                        Throw New Exception("Error Insert transf: " & ex.ToString)
                    End Try

                    Dim SqlComm2 As SqlClient.SqlCommand
                    Dim SqlDatos2 As SqlClient.SqlDataReader
                    Dim TR As String
                    ' A new second connection is opened for each expanded receipt, because the
                    ' outer reader still holds SqlConex. It is closed at the end of the loop, and
                    ' closed again in Finally if an error leaves it open.
                    SqlConex2 = New SqlConnection(CadenaConexionSQLWindows)
                    SqlComm2 = New SqlCommand
                    SqlConex2.Open()
                    SqlComm2 = New SqlClient.SqlCommand("Select * from [VISTA RECIBOS-VALORES] where NRO_REC = " & NumeroReferencia & " order by ID_RV", SqlConex2)
                    SqlDatos2 = SqlComm2.ExecuteReader
                    While SqlDatos2.Read()
                        Fecha = FORMATO_FECHA(SqlDatos2("FECHA_REC"))
                        Select Case SqlDatos2("TPE")
                            ' Payments of these three types produce no report row. Every other TPE
                            ' value gets TP "TR", with its DESCRIPCION as the concept and its
                            ' IMPORTE as both income and total.
                            Case "Cheque", "Efectivo", "Tarjeta Crédito"
                            Case Else
                                TR = "TR"
                                Concepto = SqlDatos2("DESCRIPCION")
                                Total = SqlDatos2("IMPORTE")

                                Try
                                    If EJECUTAR_SQL("insert into [RPT_INGEGR] (FECHA,ENTIDAD,CONCEPTO,CC,TP,INGRESO,EGRESO,TOTAL,ID_USUARIO) values ('" & Fecha & "','" & _
                                                        Replace(Entidad, "'", "''") & "','" & Replace(Concepto, "'", "''") & "','" & SqlDatos("CC") & "','" & TR & "'," & _
                                                        FORMATO_IMPORTE(Total) & "," & FORMATO_IMPORTE(0) & "," & FORMATO_IMPORTE(Total) & "," & _
                                                        IdUsuarioActivo & ")") Then
                                    Else
                                        Return False
                                    End If
                                Catch ex As Exception
                                    MsgBox("Error de insert transf " & Err.Description)
                                    Throw New Exception("Error Insert transf: " & ex.ToString)
                                End Try
                        End Select
                    End While
                    SqlConex2.Close()
                Else
                    Try
                        ' Plain rows keep the movement's own INGRESO and EGRESO. TOTAL takes the
                        ' view's IMPORTE column rather than their sum.
                        If EJECUTAR_SQL("insert into [RPT_INGEGR] (FECHA,ENTIDAD,CONCEPTO,CC,TP,INGRESO,EGRESO,TOTAL,ID_USUARIO) values ('" & FORMATO_FECHA(SqlDatos("FECHA")) & "','" & _
                                            Replace(If(EsCobroRecibo, Entidad, ""), "'", "''") & "','" & Replace(SqlDatos("CONCEPTO").ToString, "'", "''") & "','" & SqlDatos("CC") & "','" & _
                                            Mid(SqlDatos("TP"), 1, 2) & "'," & _
                                            FORMATO_IMPORTE(SqlDatos("INGRESO")) & "," & FORMATO_IMPORTE(SqlDatos("EGRESO")) & "," & FORMATO_IMPORTE(SqlDatos("IMPORTE")) & "," & _
                                            IdUsuarioActivo & ")") Then
                        Else
                            Return False

                        End If

                    Catch ex As Exception
                        MsgBox("Error de insert " & Err.Description)
                        Throw New Exception("Error Insert: " & ex.ToString)
                    End Try
                End If

            End While

            Return True
        Catch
            ' This also catches the exceptions rethrown by the inner handlers and any failed
            ' conversion. Every error path ends in False.
            PROCESAR_ERROR("RPT_INGRESOS_EGRESOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Finally runs after each Return as well, so both connections are closed on success,
            ' on a failed insert and on an error.
            If SqlConex2 IsNot Nothing Then SqlConex2.Close()
            If SqlConex IsNot Nothing Then SqlConex.Close()
        End Try
    End Function

    Public Sub EXISTE_VARIABLE_CREAR(ByVal NombreVariable As String, ByVal ValorSiNoExiste As String)
        Dim Valor As String = LEER_VARIABLE(NombreVariable)
        ' "?E" and "?" are the values this routine treats as the variable not being readable.
        If Valor = "?E" Or Valor = "?" Then
            ' The table row is inserted only when no row with that key exists. ESCRIBIR_VARIABLE
            ' then runs in both cases, so an existing row whose value reads back as "?" is
            ' overwritten with the default.
            If CANTIDAD_REGISTROS("Select * from [VARIABLES] where ID_CLAVE='" & Replace(NombreVariable, "'", "''") & "'") < 1 Then
                If EJECUTAR_SQL("insert into [VARIABLES] (ID_CLAVE,VALOR) values ('" & Replace(NombreVariable, "'", "''") & "','" & Replace(ValorSiNoExiste, "'", "''") & "')") Then
                Else
                    Stop
                End If
            End If
            ESCRIBIR_VARIABLE(NombreVariable, ValorSiNoExiste)
        End If
    End Sub

End Module
