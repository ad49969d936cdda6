Imports System.Data.SqlClient

Module KRN_Seguimientos

    Public msRefSeg As String ' Referencia para X = cliente
    ' Cantidad de dias que se debe hacer seguimiento
    Public CantidadDias As Integer
    ' Cantidad de dias maximos hasta hacer una entrevista
    Public DiasMaxEntrevista As Integer
    ' Flag Control de Vencimiento de Fecha de Pago
    Public mbFpSuspendido As Boolean

    ''' <summary>
    ''' Runs the caller's complete SELECT text unchanged and returns True when it yields at least
    ''' one row. Fill opens and closes the connection itself. On an error it reports it and returns
    ''' the Boolean default False.
    ''' </summary>
    Public Function EXISTE_SEGUIMIENTO(ByVal SQL As String) As Boolean
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim ds As New DataSet
        Dim cnt As Integer
        Try

            Dim da As New SqlDataAdapter(SQL, cn)
            da.Fill(ds)
            cnt = ds.Tables(0).Rows.Count
            ds = Nothing
            da = Nothing
            cn.Close()
            cn = Nothing
            If cnt <= 0 Then
                Return False
            End If
            Return True
        Catch
            PROCESAR_ERROR("EXISTE_SEGUIMIENTO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one open follow-up. FECHA_ASIENTO is the server date passed as text, and
    ''' CONCRETADO_B and SUSPENDIDO_B are fixed at 0. It returns True, or False after reporting an
    ''' error.
    ''' </summary>
    Public Function INGRESAR_PRIMER_SEGUIMIENTO(ByVal Titulo As String, ByVal Origen As String, ByVal IdRef As Integer, ByVal Propuesta As String, ByVal Respuesta As String, ByVal FechaPrimerSeguimiento As String, ByVal IdAtiende As Integer) As Boolean

        ' Instancia la Clase de Funciones Generales
        Dim FuncionesGenerales As New FuncionesGenerales

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim da As New SqlDataAdapter
            da.InsertCommand = New SqlCommand
            da.InsertCommand.Connection = cn
            cn.Open()
            Dim sql As String
            sql = "INSERT INTO [SEGUIMIENTOS] (FECHA_ASIENTO,TITULO,ORIGEN,ID_REF,FECHA_SEG,CONCRETADO_B,DET_LLAMADA,RES_LLAMADA,ID_ATIENDE,SUSPENDIDO_B"
            sql = sql & ") values ("
            sql = sql & "@FECHA_ASIENTO,"
            da.InsertCommand.Parameters.AddWithValue("@FECHA_ASIENTO", CStr(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)))
            sql = sql & "@TITULO,"
            da.InsertCommand.Parameters.AddWithValue("@TITULO", If(Titulo, ""))
            sql = sql & "@ORIGEN,"
            da.InsertCommand.Parameters.AddWithValue("@ORIGEN", If(Origen, ""))
            sql = sql & "@ID_REF,"
            da.InsertCommand.Parameters.AddWithValue("@ID_REF", IdRef)
            sql = sql & "@FECHA_SEG,"
            da.InsertCommand.Parameters.AddWithValue("@FECHA_SEG", If(FechaPrimerSeguimiento, ""))
            sql = sql & "0,"
            sql = sql & "@DET_LLAMADA,"
            ' Propuesta and Respuesta are trimmed and stripped of single quotes. If either is
            ' Nothing, .Trim throws, so the Catch reports it and the function returns False.
            da.InsertCommand.Parameters.AddWithValue("@DET_LLAMADA", Replace(Propuesta.Trim, "'", ""))
            sql = sql & "@RES_LLAMADA,"
            da.InsertCommand.Parameters.AddWithValue("@RES_LLAMADA", Replace(Respuesta.Trim, "'", ""))
            sql = sql & "@ID_ATIENDE,"
            da.InsertCommand.Parameters.AddWithValue("@ID_ATIENDE", IdAtiende)
            ' This final literal 0 fills SUSPENDIDO_B, and the earlier 0 fills CONCRETADO_B,
            ' matching the order of the column list.
            sql = sql & "0)"
            da.InsertCommand.CommandText = sql
            da.InsertCommand.ExecuteNonQuery()
            cn.Close()
            da.Dispose()
            cn = Nothing
            FuncionesGenerales = Nothing
            Return True
        Catch
            FuncionesGenerales = Nothing
            If cn IsNot Nothing Then cn.Close()
            PROCESAR_ERROR("INGRESAR_PRIMER_SEGUIMIENTO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ' Devuelve la cantidad de dias desde el ultimo seguimiento para un id ref determinado
    Public Function DEVOLVER_DIAS_ULTIMO_SEGUIMIENTO(ByVal IdRef As String) As Integer

        ' Instancia la Clase de Funciones Generales
        Dim FuncionesGenerales As New FuncionesGenerales

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim Dia As Integer = 0
        Try
            ' Takes only the unfinished follow-up with the highest ID_SEG for this IdRef.
            da = New SqlDataAdapter("Select TOP 1 ID_SEG,ID_REF,FECHA_SEG from [VISTA SEGUIMIENTOS] where [ID_REF]=@IdRef AND CONCRETADO_B=0 ORDER BY ID_SEG DESC", cn)
            da.SelectCommand.Parameters.AddWithValue("@IdRef", IdRef)
            da.Fill(ds)
            Dim dt As DataTable = ds.Tables(0)
            If dt.Rows.Count > 0 Then

                ' DateDiff counts day boundaries from the server date to FECHA_SEG. A follow-up
                ' due later gives a positive count and an overdue one a negative count. For
                ' example, a server date on day 10 and FECHA_SEG on day 7 give -3.
                Dia = DateDiff(DateInterval.Day, FuncionesGenerales.DEVOLVER_FECHA_SERVER(False), CDate(dt.Rows(0).Item("FECHA_SEG")))
            Else
                ' With no open follow-up the result is 0, the same value as one due today, so a
                ' caller cannot tell the two cases apart from this number alone.
                Dia = 0
            End If
            dt = Nothing
            ds = Nothing
            da = Nothing
            cn.Close()
            cn = Nothing
            FuncionesGenerales = Nothing
            Return Dia
        Catch
            ' After the error is reported the function ends without a Return, so it yields 0.
            PROCESAR_ERROR("DEVOLVER_DIAS_ULTIMO_SEGUIMIENTO", Err.Number, Err.Description, True, False)
            Err.Clear()
            FuncionesGenerales = Nothing
        End Try
    End Function

    
End Module
