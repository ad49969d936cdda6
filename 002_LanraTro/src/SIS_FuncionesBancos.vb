' Records one bank current-account movement in [CTACTE BANCOS]. The amount is converted to pesos
' and written as either income or expense, with the other column set to zero. Date and text values
' go in as SQL parameters, while ids and amounts are concatenated into the statement text, amounts
' through FORMATO_IMPORTE. The function returns True after the insert, or passes any exception to
' PROCESAR_ERROR and returns False.
Imports LanraTro.USR_VariablesGlobalesProyecto

Module SIS_FuncionesBancos

    Public Function INGRESAR_MOVIMIENTO_BANCOS(ByVal FechaAsiento As Date, ByVal IdBP As Integer, ByVal IdTipoCuentaBancariaBP As Integer, ByVal NroCbuBP As String, ByVal Concepto As String, ByVal Ingreso As Boolean, ByVal IdMoneda As Integer, ByVal Cotizacion As Double, ByVal Cantidad As Double, ByVal Observaciones As String) As Boolean

        Dim MiconBD As SqlClient.SqlConnection
        MiconBD = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        Dim myDS As New DataSet

        Dim Importe As Double = 0
        Dim Saldo As Double = 0
        ' The amount is stored in pesos: Cantidad 100 at Cotizacion 350.5 gives 35050, and that
        ' figure goes into INGRESO or EGRESO. Cantidad itself has no column in this insert.
        Dim IngresoEnPesos As Double = Cantidad * Cotizacion
        Try

            Dim Comando = "Select * from [CTACTE BANCOS] WHERE ID_CB= 0 order by ID_CB"
            Dim myDA As New SqlClient.SqlDataAdapter(Comando, MiconBD)
            myDA.Fill(myDS)
            Dim myDT As DataTable = myDS.Tables(0)
            If myDT.Rows.Count > 0 Then
                ' Takes SALDO from the last row the query returned; an empty result leaves Saldo
                ' at 0.
                Saldo = myDT.Rows(myDT.Rows.Count - 1).Item("SALDO")
            Else
                Saldo = 0
            End If

            myDT = Nothing
            myDS = Nothing
            myDA = Nothing
            MiconBD.Close()

            Dim InsertarADA As New SqlClient.SqlDataAdapter

            'Abro la Conexion
            InsertarADA.InsertCommand = New SqlClient.SqlCommand
            InsertarADA.InsertCommand.Connection = MiconBD
            ' The same connection object that was closed after the read is reopened here for the
            ' insert.
            MiconBD.Open()

            'Crear filtro de valores
            Comando = "INSERT INTO [CTACTE BANCOS] (FECHA_MOV,ID_BC,ID_TCB,NRO_CBU,CONCEPTO,INGRESO,EGRESO,ID_MONEDA,COTIZACION,OBSERVACIONES)"
            Comando = Comando + " values ("
            ' The date goes in as a typed parameter, so it does not depend on the local culture.
            Comando = Comando & "@FECHA_MOV,"
            ' The two ids are appended as plain numbers, so their position must keep matching
            ' ID_BC and ID_TCB in the column list.
            Comando = Comando & IdBP & ","
            Comando = Comando & IdTipoCuentaBancariaBP & ","
            Comando = Comando & "@NRO_CBU,"
            Comando = Comando & "@CONCEPTO,"

            ' Exactly one of INGRESO and EGRESO carries the peso amount and the other gets 0. The
            ' order of the two appends follows the column list above.
            If Ingreso Then
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(IngresoEnPesos) + ","
                Comando = Comando + "0,"
            Else
                Comando = Comando + "0,"
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(IngresoEnPesos) + ","
            End If
            Comando = Comando + IdMoneda.ToString() + ","
            Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(Cotizacion) + ","
            Comando = Comando & "@OBSERVACIONES"
            Comando = Comando + ")"
            InsertarADA.InsertCommand.CommandText = Comando
            InsertarADA.InsertCommand.Parameters.AddWithValue("@FECHA_MOV", FechaAsiento)
            ' Nothing strings are replaced by empty text before they become parameter values.
            InsertarADA.InsertCommand.Parameters.AddWithValue("@NRO_CBU", If(NroCbuBP, ""))
            InsertarADA.InsertCommand.Parameters.AddWithValue("@CONCEPTO", If(Concepto, ""))
            InsertarADA.InsertCommand.Parameters.AddWithValue("@OBSERVACIONES", If(Observaciones, ""))
            InsertarADA.InsertCommand.ExecuteNonQuery()

            'Cierro los objetos db
            MiconBD.Close()
            InsertarADA.Dispose()
            MiconBD = Nothing

            'De todo ha funcionado bien
            Return True

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("INGRESAR_MOVIMIENTO_BANCOS", Err.Number, Err.Description)
            Err.Clear()
            ' The connection is closed on the error path as well, whether the failure came from
            ' the read or the insert.
            If MiconBD IsNot Nothing Then MiconBD.Close()
            Return False
        End Try
    End Function

End Module
