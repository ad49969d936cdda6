' Builds two fixed-layout output tables from source rows and shows a Crystal report over them. It
' also provides helpers that compute an overdue balance, record a spare-part request for a work
' order, refresh work-order cost totals and insert one system parameter. F931 and ATP_CYLEBEX
' share one per-row pipeline: they clear the output table, read the source in order, and reformat
' the date, document key, point of sale, number and three amounts. They then insert each row as
' its own SQL statement through EJECUTAR_SQL and open the report form. Every routine catches
' exceptions and passes them to PROCESAR_ERROR; the functions then return False or -1.
Imports System.Data.SqlClient
Imports DBNull = System.DBNull
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Object
Imports System.Security.Cryptography

Partial Module USR_SQL

    ''' <summary>
    ''' Returns False on the first failed statement or unknown document key, with no report shown;
    ''' rows inserted before that point stay in [RPT_F931_SAL].
    ''' </summary>
    Function F931() As Boolean

        Dim Registros As String
        Dim ID As String
        Dim VA As String
        Dim VB As String
        Dim VC As String
        Dim VD As String
        Dim VE As String
        Dim VF As String
        Dim ComprobanteAFIP As String
        Dim Suc As String

        Try

            ' Emptying the output table first keeps repeated runs from piling up rows; if the
            ' delete fails, nothing else runs.
            If EJECUTAR_SQL("delete from [RPT_F931_SAL]") = False Then

                Return False

            End If

            System.Threading.Thread.Sleep(100)

            ' The Using block closes the reader's connection on every exit, including the early
            ' Return False paths inside the loop.
            Using SQLConn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim SQLCmd As New SqlCommand

            SQLConn.Open()

            SQLCmd = New SqlCommand("Select * from [RPT_F931] order by ID", SQLConn)

            Dim SQLDr As SqlDataReader = SQLCmd.ExecuteReader

            While SQLDr.Read

                ID = SQLDr.Item("ID")

                ' Turns a DD/MM/YYYY text date into YYYYMMDD by taking characters 7-10, then 4-5,
                ' then 1-2.
                VA = Mid(SQLDr.Item("A"), 7, 4) & Mid(SQLDr.Item("A"), 4, 2) & Mid(SQLDr.Item("A"), 1, 2)

                Dim Cte As String = Mid(SQLDr.Item("B"), 1, 3) & Mid(SQLDr.Item("B"), 5, 1)

                ' Each known four-letter key maps to one numeric code string that is written to
                ' column B.
                If Cte = "FCCA" Then

                    ComprobanteAFIP = "1"

                ElseIf Cte = "NDCA" Then

                    ComprobanteAFIP = "2"

                ElseIf Cte = "NCCA" Then

                    ComprobanteAFIP = "3"

                ElseIf Cte = "FCCB" Then

                    ComprobanteAFIP = "6"

                ElseIf Cte = "NDCB" Then

                    ComprobanteAFIP = "7"

                ElseIf Cte = "NCCB" Then

                    ComprobanteAFIP = "8"

                ElseIf Cte = "FCCC" Then

                    ComprobanteAFIP = "11"

                ElseIf Cte = "NDCC" Then

                    ComprobanteAFIP = "12"

                ElseIf Cte = "NCCC" Then

                    ComprobanteAFIP = "13"

                ElseIf Cte = "FCCM" Then

                    ComprobanteAFIP = "51"

                ElseIf Cte = "NDCM" Then

                    ComprobanteAFIP = "52"

                ElseIf Cte = "NCCM" Then

                    ComprobanteAFIP = "53"

                ElseIf Cte = "FCEA" Then

                    ComprobanteAFIP = "201"

                ElseIf Cte = "FCEB" Then

                    ComprobanteAFIP = "206"

                ElseIf Cte = "FCEC" Then

                    ComprobanteAFIP = "211"

                ElseIf Cte = "NDEA" Then

                    ComprobanteAFIP = "202"

                ElseIf Cte = "NDEB" Then

                    ComprobanteAFIP = "207"

                ElseIf Cte = "NDEC" Then

                    ComprobanteAFIP = "212"

                ElseIf Cte = "NCEA" Then

                    ComprobanteAFIP = "203"

                ElseIf Cte = "NCEB" Then

                    ComprobanteAFIP = "208"

                ElseIf Cte = "NCEC" Then

                    ComprobanteAFIP = "213"

                Else


                    ' An unknown key ends the whole run here rather than skipping the row.
                    Return False


                End If

                VB = ComprobanteAFIP

                ' Characters 7-10 of B give the point of sale, "0001" in the example; the insert
                ' later prefixes "0" to make "00001".
                Suc = Mid(SQLDr.Item("B"), 7, 4)

                ' Characters 12-19 of B give the document number, "00001234" in the example.
                VC = Mid(SQLDr.Item("B"), 12, 8)

                ' Math.Abs drops the sign, so -250.5 and 250.5 are written identically.
                Dim Importe As Double = Math.Abs(CDbl(SQLDr.Item("C")))

                VD = MASCARA_CEROS(Importe, 16)

                ' A whole amount gets ",00" appended and loses its first three characters, so the
                ' result keeps the length MASCARA_CEROS returned; 1500 takes this path, while
                ' 1500.5 is left as MASCARA_CEROS formatted it.
                If Importe - Math.Truncate(Importe) = 0 Then

                    VD = VD & ",00"

                    VD = Mid(VD, 4, Len(VD) - 3)

                End If

                ' D and E are added before the sign is dropped: D=-100 and E=30 give 70, not 130.
                Importe = Math.Abs(CDbl(SQLDr.Item("D")) + CDbl(SQLDr.Item("E")))

                VE = MASCARA_CEROS(Importe, 16)

                If Importe - Math.Truncate(Importe) = 0 Then

                    VE = VE & ",00"

                    VE = Mid(VE, 4, Len(VE) - 3)

                End If

                Importe = Math.Abs(CDbl(SQLDr.Item("F")))

                VF = MASCARA_CEROS(Importe, 16)

                If Importe - Math.Truncate(Importe) = 0 Then

                    VF = VF & ",00"

                    VF = Mid(VF, 4, Len(VF) - 3)

                End If

                ' Each value is wrapped in single quotes inside the statement text, and column C
                ' receives "0" followed by the four-character point of sale.
                Registros = "insert into [RPT_F931_SAL] (ID,A,B,C,D,E,F,G) values ('" & ID & "','" & VA & "','" & VB & "','0" & Suc & "','" & VC & "','" & VD & "','" & VE & "','" & VF & "')"

                If EJECUTAR_SQL(Registros) = False Then

                    Return False

                End If

                ' Pauses 10 ms after each row is inserted, so run time grows with the number of
                ' source rows.
                System.Threading.Thread.Sleep(10)

            End While

            End Using

            ' Uses the My.Forms default instance; ShowDialog blocks until the user closes the
            ' report, and Dispose then releases it.
            Dim formReporte As Reportes = My.Forms.Reportes

            With formReporte
                .RPT_Name = PathRPT & "F931.rpt"
                .RPT_FiltroSQL = ""
                .RPT_Parametros = ""
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1

                .ShowDialog()
                .Dispose()
            End With

            formReporte = Nothing

            Return True

        Catch ex As Exception

            ' Err.Number and Err.Description are filled from the caught exception, which lets the
            ' legacy error routine log it.
            PROCESAR_ERROR("F931", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Builds [RPT_ATP_CYLEBEX_SAL] with the same column layout as [RPT_F931_SAL].
    ''' </summary>
    Function ATP_CYLEBEX() As Boolean

        Dim Registros As String
        Dim ID As String
        Dim VA As String
        Dim VB As String
        Dim VC As String
        Dim VD As String
        Dim VE As String
        Dim VF As String
        Dim ComprobanteAFIP As String
        Dim Suc As String

        Try

            ' Runs the same clear-then-fill sequence as F931, against this table.
            If EJECUTAR_SQL("delete from [RPT_ATP_CYLEBEX_SAL]") = False Then

                Return False

            End If

            System.Threading.Thread.Sleep(100)

            Using SQLConn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim SQLCmd As New SqlCommand

            SQLConn.Open()

            ' Same conversion as F931, but it reads [ZZZ_ATP] ordered by E then D, and writes
            ' [RPT_ATP_CYLEBEX_SAL].
            SQLCmd = New SqlCommand("Select * from [ZZZ_ATP] order by E,D", SQLConn)

            Dim SQLDr As SqlDataReader = SQLCmd.ExecuteReader

            While SQLDr.Read

                ID = SQLDr.Item("ID")

                ' Date, key, point of sale, number and amount rules below match F931 character for
                ' character, so a layout change must be made in both routines.
                VA = Mid(SQLDr.Item("A"), 7, 4) & Mid(SQLDr.Item("A"), 4, 2) & Mid(SQLDr.Item("A"), 1, 2)

                Dim Cte As String = Mid(SQLDr.Item("B"), 1, 3) & Mid(SQLDr.Item("B"), 5, 1)

                If Cte = "FCCA" Then

                    ComprobanteAFIP = "1"

                ElseIf Cte = "NDCA" Then

                    ComprobanteAFIP = "2"

                ElseIf Cte = "NCCA" Then

                    ComprobanteAFIP = "3"

                ElseIf Cte = "FCCB" Then

                    ComprobanteAFIP = "6"

                ElseIf Cte = "NDCB" Then

                    ComprobanteAFIP = "7"

                ElseIf Cte = "NCCB" Then

                    ComprobanteAFIP = "8"

                ElseIf Cte = "FCCC" Then

                    ComprobanteAFIP = "11"

                ElseIf Cte = "NDCC" Then

                    ComprobanteAFIP = "12"

                ElseIf Cte = "NCCC" Then

                    ComprobanteAFIP = "13"

                ElseIf Cte = "FCCM" Then

                    ComprobanteAFIP = "51"

                ElseIf Cte = "NDCM" Then

                    ComprobanteAFIP = "52"

                ElseIf Cte = "NCCM" Then

                    ComprobanteAFIP = "53"

                ElseIf Cte = "FCEA" Then

                    ComprobanteAFIP = "201"

                ElseIf Cte = "FCEB" Then

                    ComprobanteAFIP = "206"

                ElseIf Cte = "FCEC" Then

                    ComprobanteAFIP = "211"

                ElseIf Cte = "NDEA" Then

                    ComprobanteAFIP = "202"

                ElseIf Cte = "NDEB" Then

                    ComprobanteAFIP = "207"

                ElseIf Cte = "NDEC" Then

                    ComprobanteAFIP = "212"

                ElseIf Cte = "NCEA" Then

                    ComprobanteAFIP = "203"

                ElseIf Cte = "NCEB" Then

                    ComprobanteAFIP = "208"

                ElseIf Cte = "NCEC" Then

                    ComprobanteAFIP = "213"

                Else


                    ' As in F931, an unknown key aborts the run and leaves earlier rows in
                    ' [RPT_ATP_CYLEBEX_SAL].
                    Return False


                End If

                VB = ComprobanteAFIP

                Suc = Mid(SQLDr.Item("B"), 7, 4)

                VC = Mid(SQLDr.Item("B"), 12, 8)

                Dim Importe As Double = Math.Abs(CDbl(SQLDr.Item("C")))

                VD = MASCARA_CEROS(Importe, 16)

                If Importe - Math.Truncate(Importe) = 0 Then

                    VD = VD & ",00"

                    VD = Mid(VD, 4, Len(VD) - 3)

                End If

                ' Adds D and E before taking the absolute value, exactly as F931 does.
                Importe = Math.Abs(CDbl(SQLDr.Item("D")) + CDbl(SQLDr.Item("E")))

                VE = MASCARA_CEROS(Importe, 16)

                If Importe - Math.Truncate(Importe) = 0 Then

                    VE = VE & ",00"

                    VE = Mid(VE, 4, Len(VE) - 3)

                End If

                Importe = Math.Abs(CDbl(SQLDr.Item("F")))

                VF = MASCARA_CEROS(Importe, 16)

                If Importe - Math.Truncate(Importe) = 0 Then

                    VF = VF & ",00"

                    VF = Mid(VF, 4, Len(VF) - 3)

                End If

                ' Writes the same eight columns as F931, but into [RPT_ATP_CYLEBEX_SAL].
                Registros = "insert into [RPT_ATP_CYLEBEX_SAL] (ID,A,B,C,D,E,F,G) values ('" & ID & "','" & VA & "','" & VB & "','0" & Suc & "','" & VC & "','" & VD & "','" & VE & "','" & VF & "')"

                If EJECUTAR_SQL(Registros) = False Then

                    Return False

                End If

                System.Threading.Thread.Sleep(10)

            End While

            End Using

            Dim formReporte As Reportes = My.Forms.Reportes

            With formReporte
                ' Opens the same F931.rpt file as F931, with an empty filter and no parameters.
                .RPT_Name = PathRPT & "F931.rpt"
                .RPT_FiltroSQL = ""
                .RPT_Parametros = ""
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1

                .ShowDialog()
                .Dispose()
            End With

            formReporte = Nothing

            Return True

        Catch ex As Exception

            PROCESAR_ERROR("ATP_CYLEBEX", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns total HABER minus total DEBE for unsettled rows of [VISTA RPT SALDOS] whose due date
    ''' falls between the fixed start date and today, for suppliers or for all other parties.
    ''' </summary>
    Function DEVOLVER_SALDOS_VENCIDOS(ByVal EsProveedor As Boolean) As Double

        Try

            Dim Fecha1 As String
            Dim FUNC As New KRN_FuncionesGenerales.FuncionesGenerales

            ' The cutoff comes from the server's date rather than the local clock, and
            ' FORMATO_FECHA converts it to the text the queries compare against.
            Fecha1 = FORMATO_FECHA(FUNC.DEVOLVER_FECHA_SERVER(False))

            Dim SALDO As Double

            If EsProveedor = True Then

                ' Each sum is rounded to two decimals and made positive before the subtraction:
                ' HABER 1200.456 and DEBE -300 give 1200.46 - 300 = 900.46.
                SALDO = Math.Abs(System.Math.Round(SUMAR_SQL("Select sum(HABER) from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B = 1 and FECHA_VENCIMIENTO >= '01/01/2010' AND FECHA_VENCIMIENTO <= '" & Fecha1 & "'"), 2)) - Math.Abs(System.Math.Round(SUMAR_SQL("Select sum(DEBE) from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B = 1 and FECHA_VENCIMIENTO >= '01/01/2010' AND FECHA_VENCIMIENTO <= '" & Fecha1 & "'"), 2))

            Else

                SALDO = Math.Abs(System.Math.Round(SUMAR_SQL("Select sum(HABER) from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B <> 1 and FECHA_VENCIMIENTO >= '01/01/2010' and FECHA_VENCIMIENTO <= '" & Fecha1 & "'"), 2)) - Math.Abs(System.Math.Round(SUMAR_SQL("Select sum(DEBE) from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B <> 1 and FECHA_VENCIMIENTO >= '01/01/2010' and FECHA_VENCIMIENTO <= '" & Fecha1 & "'"), 2))

            End If


            FUNC = Nothing

            Return SALDO

        Catch ex As Exception

            PROCESAR_ERROR("DEVOLVER_SALDOS_VENCIDOS", Err.Number, Err.Description, True, False)
            Err.Clear()

            ' -1 marks failure to the caller.
            Return -1

        End Try

    End Function

    ''' <summary>
    ''' Inserts one pending spare-part line for a work order; returns True once the insert runs
    ''' without an exception.
    ''' </summary>
    Function INGRESAR_SEG_REPUESTO(ByVal IdOT As String, ByVal IdArticulo As String, ByVal IdProveedor As String, ByVal CantPedida As Double) As Boolean

        Dim FUNC As New KRN_FuncionesGenerales.FuncionesGenerales

        Try

            Dim Registro As String

            ' The three identifiers are bound as parameters, while the server date is embedded
            ' twice in the text as both order and promised date; reception date is a fixed
            ' placeholder and received quantity and flag start at 0.
            Registro = "insert into [OT-REPUESTOS] (ID_OT,ID_ENTIDAD,ID_ARTICULO,FECHA_PEDIDO,FECHA_PROMESA,FECHA_RECEPCION,CANT_PEDIDA,CANT_RECIBIDA,RECIBIDO_B) values (@IdOT,@IdProveedor,@IdArticulo,'" & FUNC.DEVOLVER_FECHA_SERVER(True) & "','" & FUNC.DEVOLVER_FECHA_SERVER(True) & "','01/01/1900'," & FORMATO_IMPORTE(CantPedida) & ",0,0)"

            ' Clearing FUNC here is safe because the statement text is already built.
            FUNC = Nothing

            Using SQLConn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

                Using SQLCmd As New SqlCommand(Registro, SQLConn)

                    SQLCmd.Parameters.AddWithValue("@IdOT", IdOT)
                    SQLCmd.Parameters.AddWithValue("@IdProveedor", IdProveedor)
                    SQLCmd.Parameters.AddWithValue("@IdArticulo", IdArticulo)

                    ' The connection opens only after parameters are attached, and both Using
                    ' blocks close it even if ExecuteNonQuery throws.
                    SQLConn.Open()

                    SQLCmd.ExecuteNonQuery()

                End Using

            End Using

            Return True

        Catch ex As Exception

            PROCESAR_ERROR("INGRESAR_SEG_REPUESTO", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Recomputes the COSTOS column of every [OT] row from the sum of its [OT-COSTOS] amounts; it
    ''' returns nothing, so callers cannot tell success from failure.
    ''' </summary>
    Sub SETEAR_COSTOS_OT()

        Try


            Using SQLConn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim SQLCmd As New SqlCommand
            Dim Costo As Double
            Dim Rec As Double = 0

            Dim Total As Double = 0

            SQLConn.Open()

            SQLCmd = New SqlCommand("SELECT * from [OT] ORDER BY ID_OT", SQLConn)

            Dim SQLDr As SqlDataReader = SQLCmd.ExecuteReader

            While SQLDr.Read

                ' The ID_OT value is concatenated unquoted, so this query and the update below
                ' rely on it being numeric.
                Costo = SUMAR_SQL("SELECT SUM(IMPORTE) from [OT-COSTOS] where ID_OT=" & SQLDr.Item("ID_OT"))

                ' One update runs per work order while the reader stays open; the first failed
                ' update stops the loop, leaving later orders unchanged.
                If EJECUTAR_SQL("update [OT] set COSTOS=" & FORMATO_IMPORTE(Costo) & " where ID_OT=" & SQLDr.Item("ID_OT")) = False Then

                    Exit Sub

                End If

            End While

            End Using

        Catch ex As Exception

            PROCESAR_ERROR("SETEAR_COSTOS_OT", Err.Number, Err.Description, True, False)
            Err.Clear()


        End Try

    End Sub

    ''' <summary>
    ''' Adds the invoicing parameter row for sales to monotributistas and returns EJECUTAR_SQL's
    ''' result directly.
    ''' </summary>
    Function INGRESAR_PARAMETRO_AFIP_MONOTRIBUTO() As Boolean

        Dim FUNC As New KRN_FuncionesGenerales.FuncionesGenerales

        Try

            Dim Registro As String

            ' Stores system FISC, code FAC_MON, type C, value S and an option list of S or N;
            ' calling the function again issues the same insert again.
            Registro = "insert into [PARAMETROS SISTEMA] (SISTEMA,PARAMETRO,CODIGO,TIPO,VALOR,LISTA) values ('FISC','Factura A para ventas a monotributistas ley 27618','FAC_MON','C','S','LISTA:S;N')"

            FUNC = Nothing

            Return EJECUTAR_SQL(Registro)

        Catch ex As Exception

            PROCESAR_ERROR("INGRESAR_PARAMETRO_AFIP_MONOTRIBUTO", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False

        End Try

    End Function

End Module
