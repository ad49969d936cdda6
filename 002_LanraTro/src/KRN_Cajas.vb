Imports System.Data.SqlClient
Imports LanraTro.USR_VariablesGlobalesProyecto

Module KRN_Cajas

    ''' <summary>
    ''' Cash balances before the first day of the cash report, by kind of value; MovCajas and
    ''' RPT_FiltroCaja set them and pass them to the report.
    ''' </summary>
    Public SaldoInicialEF As Double
    Public SaldoInicialCH As Double
    Public SaldoInicialTR As Double

    ''' <summary>
    ''' Records one movement in [MOV CAJAS]: Cantidad at Cotizacion goes to INGRESO or EGRESO in
    ''' pesos, TP is the kind of value (EFECTIVO, CHEQUE, TARJETA). Fecha "01/01/1980" stands for
    ''' now, the server's date and time. Errors are logged and give False.
    ''' </summary>
    Public Function MOVIMIENTO_CAJA(ByVal IdCC As Object, ByVal IdSucursal As Object, ByVal IdUsuario As Object, ByVal Concepto As String, _
                                    ByVal Ingreso As Boolean, ByVal Cantidad As Double, ByVal IdMoneda As Integer, ByVal Cotizacion As Double, _
                                    ByVal TP As String, ByVal Observaciones As String, ByVal Fecha As String, ByVal IdCentroCosto As Object) As Boolean
        Try
            Dim FechaMovimiento As Date
            If Fecha = "01/01/1980" Then
                Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
                FechaMovimiento = FG.DEVOLVER_FECHA_SERVER(True)
            Else
                FechaMovimiento = CDate(Fecha)
            End If
            Dim ImporteEnPesos As Double = Cantidad * Cotizacion

            Using Conexion As New SqlConnection(CadenaConexionSQLWindows)
                Using Comando As New SqlCommand("insert into [MOV CAJAS] (FECHA,ID_CC,ID_SUCURSAL,ID_USUARIO,CONCEPTO,INGRESO,EGRESO,ID_MONEDA,CANTIDAD,COTIZACION,TP,OBSERVACIONES,ID_CEN_COSTO) " & _
                                                "values (@FECHA,@ID_CC,@ID_SUCURSAL,@ID_USUARIO,@CONCEPTO,@INGRESO,@EGRESO,@ID_MONEDA,@CANTIDAD,@COTIZACION,@TP,@OBSERVACIONES,@ID_CEN_COSTO)", Conexion)
                    Comando.Parameters.AddWithValue("@FECHA", FechaMovimiento)
                    Comando.Parameters.AddWithValue("@ID_CC", CInt(IdCC))
                    Comando.Parameters.AddWithValue("@ID_SUCURSAL", CInt(IdSucursal))
                    Comando.Parameters.AddWithValue("@ID_USUARIO", CInt(IdUsuario))
                    Comando.Parameters.AddWithValue("@CONCEPTO", If(Concepto, ""))
                    Comando.Parameters.AddWithValue("@INGRESO", If(Ingreso, ImporteEnPesos, 0.0))
                    Comando.Parameters.AddWithValue("@EGRESO", If(Ingreso, 0.0, ImporteEnPesos))
                    Comando.Parameters.AddWithValue("@ID_MONEDA", IdMoneda)
                    Comando.Parameters.AddWithValue("@CANTIDAD", Cantidad)
                    Comando.Parameters.AddWithValue("@COTIZACION", Cotizacion)
                    Comando.Parameters.AddWithValue("@TP", If(TP, ""))
                    Comando.Parameters.AddWithValue("@OBSERVACIONES", If(Observaciones, ""))
                    Comando.Parameters.AddWithValue("@ID_CEN_COSTO", CInt(IdCentroCosto))
                    Conexion.Open()
                    Comando.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("MOVIMIENTO_CAJA", Err.Number, ex.Message, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

End Module
