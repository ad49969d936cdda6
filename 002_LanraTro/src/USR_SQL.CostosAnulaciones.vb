' Answers cost, stock, numbering, balance and cancellation questions against the SQL Server
' database for the rest of the program, one query per call. Every routine opens its own connection
' from CadenaConexionSQLWindows and closes it before returning, so no connection is shared between
' calls. Errors go to PROCESAR_ERROR; numeric routines then mostly return -1 and Boolean checks
' return False. The next-number routines fall back to CONTROL_CLAVE when their table has no
' matching row. ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION returns nothing and instead writes
' into the shared mArticulo, so callers read that object after calling it.
Imports System
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.SIS_VariablesGlobales
Partial Module USR_SQL
    ''' <summary>
    ''' Weighted average unit price over the article's purchase items with PROVEEDOR_B=1: the sum of
    ''' PUNIT*CANTIDAD divided by the sum of CANTIDAD. For example, 10 units at 5 plus 30 units at 9
    ''' gives (50+270)/40 = 8. It returns 0 when there are no rows or the quantities add up to zero
    ''' or less, and -1 after an error.
    ''' </summary>
    Function CALCULO_CPP(ByVal IdArticulo As String) As Double
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader
            Dim TOT As Double = 0
            Dim TOT_CANTIDAD As Double = 0

            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT ID_ARTICULO,PUNIT,CANTIDAD,PROVEEDOR_B from [VISTA CP ITEMS] WHERE PROVEEDOR_B=1 AND ID_ARTICULO=@ID_ARTICULO", cnn)
            cmd.Parameters.AddWithValue("@ID_ARTICULO", IdArticulo)
            rdo = cmd.ExecuteReader
            Do While rdo.Read
                TOT = TOT + (rdo("PUNIT") * rdo("CANTIDAD"))
                TOT_CANTIDAD = TOT_CANTIDAD + rdo("CANTIDAD")
            Loop
            cnn.Close()

            ' Guards the division, so an article with no qualifying items yields 0 rather than a
            ' division by zero.
            If TOT_CANTIDAD <= 0 Then
                Return 0
            Else
                Return (TOT / TOT_CANTIDAD)
            End If

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("CALCULO_CPP", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns PRECIO_COSTO from the single purchase item with the lowest ID_IC for the article,
    ''' limited to PROVEEDOR_B=1. It returns 0 when there is no such row or the price is NULL, and
    ''' -1 after an error.
    ''' </summary>
    Function CALCULO_CUC(ByVal IdArticulo As String) As Double
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader
            Dim TOT_COSTO As Double = 0


            cnn.Open()

            cmd = New SqlClient.SqlCommand("SELECT TOP 1 ID_IC,ID_ARTICULO,PRECIO_COSTO,PROVEEDOR_B from [VISTA CP ITEMS] WHERE PROVEEDOR_B=1 AND ID_ARTICULO=@ID_ARTICULO ORDER BY ID_IC ASC", cnn)
            cmd.Parameters.AddWithValue("@ID_ARTICULO", IdArticulo)
            rdo = cmd.ExecuteReader
            ' TOP 1 limits the result to one row, so this loop runs at most once.
            Do While rdo.Read
                If IsDBNull(rdo("PRECIO_COSTO")) Then
                    TOT_COSTO = 0
                Else
                    TOT_COSTO = rdo("PRECIO_COSTO")
                End If
            Loop

            cnn.Close()
            Return TOT_COSTO

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("CALCULO_CUC", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Reads EXISTENCIA from the article's earliest KARDEX row, the one with the lowest ID_KARDEX.
    ''' It returns -99999 when the article has no kardex rows, so callers can tell "no history"
    ''' apart from a real stock of zero.
    ''' </summary>
    Function DEVOLUCION_EXISTENCIA_INICIAL(ByVal IdArticulo As String) As Double
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As Double = 0
        Try


            Dim dtaTMP As New SqlClient.SqlDataAdapter("Select TOP 1 * from [KARDEX] where ID_ARTICULO=@ID_ARTICULO ORDER BY ID_KARDEX ASC", cnn)
            dtaTMP.SelectCommand.Parameters.AddWithValue("@ID_ARTICULO", IdArticulo)

            ' Fill opens and closes the connection itself, so cnn is never opened explicitly here.
            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count = 1 Then

                    TMP = .Rows(0).Item("EXISTENCIA")


                Else
                    TMP = -99999
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing

            Return TMP

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_EXISTENCIA_INICIAL", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
    End Function

    ''' <summary>
    ''' Next number for the MI series whose N_B is not 1: the NRO of the row with the highest ID_MI,
    ''' plus one. For example, a last NRO of 41 returns 42. The row is chosen by ID_MI, not by the
    ''' largest NRO.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_MI() As Integer
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As Integer = 0
        Dim TMPRETORNO As Integer
        Try


            ' Rows whose N_B is NULL fail both N_B <> 1 here and N_B = 1 in DEVOLUCION_PROXIMO_MN,
            ' so they count toward neither series.
            Dim dtaTMP As New SqlClient.SqlDataAdapter("SELECT TOP 1 ID_MI,NRO,N_B FROM [MI] where N_B <> 1 ORDER BY ID_MI DESC", cnn)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then

                    TMP = .Rows(0).Item("NRO")


                Else
                    ' Subtracting one here cancels the +1 added below, so an empty table returns
                    ' exactly the value stored under NRO_MI.
                    TMP = CONTROL_CLAVE("NRO_MI", "N") - 1
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing
            TMPRETORNO = TMP + 1
            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_PROXIMO_MI", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Same as DEVOLUCION_PROXIMO_MI, but for the N_B = 1 series, with its empty-table fallback
    ''' taken from the NRO_MN key.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_MN() As Integer
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As Integer = 0
        Dim TMPRETORNO As Integer
        Try


            Dim dtaTMP As New SqlClient.SqlDataAdapter("SELECT TOP 1 ID_MI,NRO,N_B FROM [MI] where N_B = 1 ORDER BY ID_MI DESC", cnn)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then

                    TMP = .Rows(0).Item("NRO")


                Else
                    TMP = CONTROL_CLAVE("NRO_MN", "N") - 1
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing
            TMPRETORNO = TMP + 1
            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_PROXIMO_MN", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' One-line vehicle label in the form "VEHICULO - PATENTE". It stays "..." when no vehicle
    ''' matches the id.
    ''' </summary>
    Function DEVOLUCION_DETALLE_VEHICULO(ByVal IdVehiculo As String) As String
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As String
        Dim TMPRETORNO As String = "..."
        Try
            TMP = "Select ID_VEHICULO,VEHICULO,COLOR,AÑO,PATENTE from [VISTA VEHICULOS] where ID_VEHICULO=@ID_VEHICULO"
            Dim dtaTMP As New SqlClient.SqlDataAdapter(TMP, cnn)
            dtaTMP.SelectCommand.Parameters.AddWithValue("@ID_VEHICULO", IdVehiculo)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then
                    TMPRETORNO = .Rows(0).Item("VEHICULO").ToString & " - " & .Rows(0).Item("PATENTE").ToString
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing

            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_DETALLE_VEHICULO", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
    End Function

    ''' <summary>
    ''' Two-line vehicle label: plate and model on the first line, then colour, year and chassis on
    ''' the second. It returns "..." when the id does not match.
    ''' </summary>
    Function DEVOLUCION_DETALLE_VEHICULO2(ByVal IdVehiculo As String) As String
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As String
        Dim TMPRETORNO As String = "..."
        Try


            TMP = "Select ID_VEHICULO,VEHICULO,COLOR,AÑO,PATENTE,CHASIS from [VISTA VEHICULOS] where ID_VEHICULO=@ID_VEHICULO"
            Dim dtaTMP As New SqlClient.SqlDataAdapter(TMP, cnn)
            dtaTMP.SelectCommand.Parameters.AddWithValue("@ID_VEHICULO", IdVehiculo)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then
                    TMPRETORNO = .Rows(0).Item("PATENTE").ToString & " - " & .Rows(0).Item("VEHICULO").ToString & vbCrLf & " Color: " & .Rows(0).Item("COLOR").ToString & "  Año: " & .Rows(0).Item("AÑO").ToString & " ,Chasis: " & .Rows(0).Item("CHASIS").ToString

                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing

            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_DETALLE_VEHICULO2", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
    End Function

    ''' <summary>
    ''' Next work-order number: the NRO of the OT row with the highest ID_OT, plus one. Rows with
    ''' NRO of zero or less are ignored, and an empty result falls back to the NRO_OT key value
    ''' unchanged.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_OT() As Integer
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As Integer = 0
        Dim TMPRETORNO As Integer
        Try


            Dim dtaTMP As New SqlClient.SqlDataAdapter("SELECT TOP 1 ID_OT,NRO FROM [OT] WHERE NRO > 0 ORDER BY ID_OT DESC", cnn)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then

                    TMP = .Rows(0).Item("NRO")


                Else
                    TMP = CONTROL_CLAVE("NRO_OT", "N") - 1
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing
            TMPRETORNO = TMP + 1
            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_PROXIMO_OT", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Totals PAÑOS over the appointments in a given week of Fecha's year. Each week runs from
    ''' Sunday to the next Sunday, and week 1 is the one that contains the year's first day.
    ''' Appointments belonging to IdPre are left out, and the function returns -1 after an error.
    ''' </summary>
    Function DEVOLUCION_NRO_PAÑOS_SIN_PRE_ACTUAL(ByVal Fecha As Date, ByVal NroSemana As Integer, ByVal IdPre As String) As Integer
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            Dim TMP As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim primerDiaAno As Date = CDate("1 / 1 / " & Year(Fecha))
            ' diaSemana counts days since Sunday, from 0 for Sunday to 6 for Saturday. Stepping
            ' back that many days from the year's first day lands on the Sunday that opens week 1.
            Dim diaSemana = Weekday(primerDiaAno, FirstDayOfWeek.Sunday) - 1
            ' Example: if the year's first day is a Wednesday, diaSemana is 3. Week 1 then starts
            ' 3 days before that first day, and week 2 starts 7-3 = 4 days after it.
            primerDiaAno = DateAdd("d", (NroSemana - 1) * 7 - diaSemana, primerDiaAno)
            Dim fecha_hasta As Date = DateAdd("d", 7, primerDiaAno)
            ' Both bounds are sent to SQL Server as text with a midnight time, so each window
            ' covers exactly seven whole days.
            Dim TMPDesdeModulo As String = Format(primerDiaAno.ToString, "short date") & " 00:00:00"
            Dim TMPHastaModulo As String = Format(fecha_hasta.ToString, "short date") & " 00:00:00"


            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader
            Dim Retorno As Double = 0

            cnn.Open()
            ' The start is inclusive and the end exclusive, so an appointment at exactly 00:00 on
            ' the next Sunday is counted only in the following week. Appointments of IdPre itself
            ' are left out.
            cmd = New SqlClient.SqlCommand("SELECT * FROM [Appointments] where StartDate >= @DESDE AND StartDate < @HASTA and ID_PRE <> @ID_PRE ORDER BY StartDate", cnn)
            cmd.Parameters.AddWithValue("@DESDE", TMPDesdeModulo)
            cmd.Parameters.AddWithValue("@HASTA", TMPHastaModulo)
            cmd.Parameters.AddWithValue("@ID_PRE", IdPre)
            rdo = cmd.ExecuteReader
            Do While rdo.Read
                Retorno = Retorno + rdo("PAÑOS")

            Loop

            cnn.Close()
            TMP = Nothing
            ' Retorno accumulates as a Double and is converted to the Integer return type on the
            ' way out.
            Return Retorno

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("DEVOLUCION_NRO_PAÑOS_SIN_PRE_ACTUAL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Balance of an entity's current-account rows whose CONTROL or REFERENCIA equals Control.
    ''' Customers get DEBE minus HABER and suppliers get HABER minus DEBE. Both columns are taken as
    ''' absolute values, so the sign stored in the row never affects the direction.
    ''' </summary>
    Function DEVOLVER_SALDO_CTACTE_ANTICIPO(ByVal IdEntidad As String, ByVal Control As String, ByVal Proveedor As Boolean) As Double
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader


            Dim SaldoDebe As Double

            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT ID_CTACTE,DEBE,HABER,CONTROL from [CTACTE] WHERE ID_ENTIDAD=@ID_ENTIDAD and (CONTROL=@CONTROL OR REFERENCIA=@CONTROL)", cnn)
            cmd.Parameters.AddWithValue("@ID_ENTIDAD", IdEntidad)
            ' Concatenating with "" turns a Nothing argument into an empty string, so the
            ' parameter always has a value.
            cmd.Parameters.AddWithValue("@CONTROL", "" & Control)
            rdo = cmd.ExecuteReader
            Do While rdo.Read
                ' Example: a row with DEBE 100 and HABER 30 adds 70 for a customer and -70 for a
                ' supplier.
                If Proveedor Then
                    SaldoDebe -= Math.Abs(rdo("DEBE"))
                    SaldoDebe += Math.Abs(rdo("HABER"))
                Else
                    SaldoDebe += Math.Abs(rdo("DEBE"))
                    SaldoDebe -= Math.Abs(rdo("HABER"))

                End If

            Loop
            cnn.Close()
            Return SaldoDebe

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("DEVOLVER_SALDO_CTACTE_ANTICIPO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Loads PRECIO and COSTO from the kardex row that matches the article and the reference into
    ''' the shared mArticulo. Nothing is returned, so callers read mArticulo afterwards.
    ''' </summary>
    Sub ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION(ByVal IdComprobante As String, ByVal IdArticulo As String, ByVal Referencia As String)
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader
            Dim TotItems As Double = 0
            Dim TotCantidades As Double = 0

            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT REFERENCIA,ID_ARTICULO,PRECIO,COSTO from [KARDEX] WHERE ID_ARTICULO=@ID_ARTICULO AND REFERENCIA=@REFERENCIA", cnn)
            cmd.Parameters.AddWithValue("@ID_ARTICULO", IdArticulo)
            cmd.Parameters.AddWithValue("@REFERENCIA", "" & Referencia)
            rdo = cmd.ExecuteReader
            ' When several kardex rows match, each one overwrites the previous values, so the last
            ' row read wins. When none match, mArticulo keeps whatever it held before the call.
            Do While rdo.Read
                mArticulo.Precio = rdo("PRECIO")
                mArticulo.Pcosto = rdo("COSTO")

            Loop
            cnn.Close()

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
    End Sub

    ''' <summary>
    ''' Multi-line payment-order summary with the entity, the date formatted by FORMATO_FECHA, the
    ''' total and the observations, taken from the first matching row. It returns "..." when no
    ''' order has that reference.
    ''' </summary>
    Function DEVOLUCION_DETALLE_OP(ByVal Referencia As String) As String
        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim dtsTMP As New DataSet
        Dim TMP As String
        Dim TMPRETORNO As String = "..."
        Try
            TMP = "Select * from [VISTA OP] where REFERENCIA=@REFERENCIA"
            Dim dtaTMP As New SqlClient.SqlDataAdapter(TMP, cnn)
            dtaTMP.SelectCommand.Parameters.AddWithValue("@REFERENCIA", "" & Referencia)

            dtaTMP.Fill(dtsTMP)
            With dtsTMP.Tables(0)
                If .Rows.Count > 0 Then
                    TMPRETORNO = .Rows(0).Item("ENTIDAD").ToString & vbCrLf & "Fecha:   " & FORMATO_FECHA(.Rows(0).Item("FECHA_OP").ToString) & vbCrLf & "Total: $ " & .Rows(0).Item("TOTAL_OP").ToString & vbCrLf & "Obs. :   " & .Rows(0).Item("OBSERVACIONES").ToString
                End If
            End With

            dtsTMP = Nothing
            dtaTMP = Nothing
            cnn.Close()
            cnn = Nothing

            Return TMPRETORNO

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_DETALLE_OP", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
    End Function

    ''' <summary>
    ''' Allows cancelling a payment order only when every one of its value lines has a TPE from the
    ''' listed cases. An order with no value lines passes.
    ''' </summary>
    Function HABILITA_ANULACION_OP(ByVal NroOP As String) As Boolean
        Dim FLG_ANULA As Boolean = True
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader


            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT NRO_OP,TPE from [VISTA OP-VALORES] WHERE NRO_OP=@NRO_OP", cnn)
            cmd.Parameters.AddWithValue("@NRO_OP", "" & NroOP)
            rdo = cmd.ExecuteReader
            Do While rdo.Read
                ' The listed cases intentionally do nothing. Any other payment type ends the check
                ' at once with False.
                Select Case rdo("TPE")
                    Case "Efectivo"
                    Case "Transferencia"
                    Case "Cheque"
                    Case "Cheque Propio"
                    Case "Debito Automático"
                    Case Else
                        Return False
                End Select


            Loop
            Return FLG_ANULA
        Catch ex As Exception
            PROCESAR_ERROR("HABILITA_ANULACION_OP", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Finally closes the connection on every exit from the Try, including the early Return
            ' False inside the loop.
            If cnn IsNot Nothing Then cnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Decides whether a received cheque can be cancelled. A cheque that has been rejected is
    ''' always blocked. A cheque used in a payment order is allowed only if it was handed to
    ''' Entidad, and a cheque not used in one is blocked once it has an exit date.
    ''' </summary>
    Function HABILITA_ANULACION_CHEQUE(ByVal Entidad As String, ByVal IdCheque As String) As Boolean
        Dim FLG_ANULA As Boolean = True
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader


            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT ID,FECHA_EGRESO,FECHA_RECHAZO,ENTREGADOA,NRO_OP from [VISTA VDT] WHERE ID=@ID", cnn)
            cmd.Parameters.AddWithValue("@ID", IdCheque)
            rdo = cmd.ExecuteReader
            ' Only the first row is read. If no cheque matches IdCheque, reading its columns
            ' throws, and the handler returns False.
            rdo.Read()

            ' Any rejection date later than the baseline the code compares against counts as a
            ' real rejection.
            If CDate(rdo("FECHA_RECHAZO")) > CDate("01/01/1900") Then
                FLG_ANULA = False
            End If

            ' A non-empty NRO_OP means the cheque went out in a payment order. In that case the
            ' recipient has to match the entity being cancelled for.
            If "" & rdo("NRO_OP").ToString <> "" Then
                If rdo("ENTREGADOA") <> Entidad Then
                    FLG_ANULA = False
                End If
            Else
                If CDate(rdo("FECHA_EGRESO")) > CDate("01/01/1900") Then
                    FLG_ANULA = False
                End If

                If CDate(rdo("FECHA_RECHAZO")) > CDate("01/01/1900") Then
                    FLG_ANULA = False
                End If

            End If


            cnn.Close()
            Return FLG_ANULA
        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("HABILITA_ANULACION_CHEQUE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the own-cheque record by reference, cheque number and bank id. The result is True
    ''' when the lookup completes and False when it raises an error.
    ''' </summary>
    Function HABILITA_ANULACION_CHEQUE_PROPIO(ByVal Referencia As String, ByVal NroCheque As String, ByVal IdBP As String) As Boolean
        Dim FLG_ANULA As Boolean = True
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim rdo As SqlClient.SqlDataReader


            cnn.Open()
            cmd = New SqlClient.SqlCommand("SELECT ID,REFERENCIA,NRO_COMPROBANTE,ID_BP from [VISTA VP] WHERE REFERENCIA=@REFERENCIA and NRO_COMPROBANTE=@NRO_COMPROBANTE and ID_BP=@ID_BP", cnn)
            cmd.Parameters.AddWithValue("@REFERENCIA", "" & Referencia)
            cmd.Parameters.AddWithValue("@NRO_COMPROBANTE", NroCheque)
            cmd.Parameters.AddWithValue("@ID_BP", IdBP)
            rdo = cmd.ExecuteReader
            rdo.Read()


            cnn.Close()
            Return FLG_ANULA
        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("HABILITA_ANULACION_CHEQUE_PROPIO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

End Module
