' Looks up the perception and retention rates for a CUIT over the current month through
' FEAFIPLib's wsPadronARBA and leaves them in the module-level CoefPercIB and CoefRetIB, which
' callers read after DEVOLVER_COEFICIENTES_PADRON returns. The query is refused when the local
' server date and the web date disagree. DEVOLVER_RETENCION then turns a rate into an amount using
' the GRAVADO value of a CP record.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Module KRN_PadronWeb

    Public CoefPercIB As Double
    Public CoefRetIB As Double
    Public PercibeIB As String = ""
    Public RetieneIB As String = ""
    Public CadenaConexionSQLWindowsPadron As String
    ''' <summary>
    ''' Results use sentinels: -1 when ConsultaAlicuota returns False, and -99 when the server and
    ''' web dates differ in month or year or when any error occurs.
    ''' </summary>
    Public Sub DEVOLVER_COEFICIENTES_PADRON(CUIT As String, PerRet As String)
        Try
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            'Solo para mostrar el Resultado
            CoefPercIB = -1
            CoefRetIB = -1
            Dim objFuncionesSincro As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim iAñoActual As Integer = Year(objFuncionesSincro.DEVOLVER_FECHA_SERVER(False))
            Dim iMesActual As Integer = Month(objFuncionesSincro.DEVOLVER_FECHA_SERVER(False))
            Dim iAñoWEB As Integer = Year(KRN_MySQL.FECHA_SERVER_WEB().Date)
            Dim iMesWEB As Integer = Month(KRN_MySQL.FECHA_SERVER_WEB().Date)
            Dim FechaPadronDesde As String
            Dim FechaPadronHasta As String
            ' The query is allowed only when the local server date and the web date fall in the
            ' same month of the same year.
            If iMesActual <> iMesWEB Or iAñoActual <> iAñoWEB Then
                objFuncionesSincro = Nothing
                PantallaPrincipal.Cursor = Cursors.Default
                Application.DoEvents()
                If XtraMessageBox.Show("Hay una diferencia en la fecha actual del servidor respecto a la fecha en internet, no se puede consultar el padrón.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    CoefPercIB = -99
                    CoefRetIB = -99
                    Exit Sub
                End If
            End If
            ' Period start in yyyyMM01 form, built from the server's year and month.
            FechaPadronDesde = iAñoActual & MASCARA_CEROS(iMesActual, 2) & "01"
            Dim pFecha As DateTime = CDate("01" & "/" & MASCARA_CEROS(iMesActual, 2) & "/" & iAñoActual)
            ' DateSerial with day 0 of the next month yields the last day of the current month;
            ' the first two characters of its padded text become the day in the yyyyMMdd end of
            ' the period.
            FechaPadronHasta = iAñoActual & MASCARA_CEROS(iMesActual, 2) & Mid(MASCARA_CEROS(DateSerial(Year(pFecha), Month(pFecha) + 1, 0), 2), 1, 2)
            Dim objAPIAFIP As New FEAFIPLib.wsPadronARBA
            objAPIAFIP.user = "<USER>"
            objAPIAFIP.password = "<PASSWORD>"
            objAPIAFIP.ModoProduccion = True
            ' CDbl on the CUIT throws for non-numeric text, which lands in the Catch and sets both
            ' rates to -99.
            If objAPIAFIP.ConsultaAlicuota(FechaPadronDesde, FechaPadronHasta, CDbl(CUIT)) Then
                CoefRetIB = objAPIAFIP.ConsultaAlicuotaRespuesta.AlicuotaRetencion.ToString
                CoefPercIB = objAPIAFIP.ConsultaAlicuotaRespuesta.AlicuotaPercepcion.ToString
            End If

            objAPIAFIP = Nothing
            objFuncionesSincro = Nothing

            PantallaPrincipal.Cursor = Cursors.Default
            Application.DoEvents()
        Catch
            PantallaPrincipal.Cursor = Cursors.Default
            PROCESAR_ERROR("DEVOLVER_COEFICIENTES_PADRON", Err.Number, Err.Description, True, False)
            Err.Clear()
            CoefPercIB = -99
            CoefRetIB = -99
        End Try
    End Sub

    ''' <summary>
    ''' Returns GRAVADO times Coef percent for the CP row whose REFERENCIA equals Control; with
    ''' several rows the last one read wins. Example: GRAVADO 1000 and Coef 2.5 give 25. No matching
    ''' row leaves Cb1 at -1, giving -Coef/100, and an error returns -1.
    ''' </summary>
    Function DEVOLVER_RETENCION(Control As String, Coef As Double) As Double
        Dim Cb1 As Double = -1
        Dim db As SqlClient.SqlConnection = Nothing

        Try
            db = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim sqlcomand As New SqlCommand
            Dim v2 As Double = 0
            Dim Resultado As SqlDataReader
            Dim Retencion As Double = 0

            db.Open()
            sqlcomand = New SqlCommand("SELECT ID_CP,GRAVADO,EXENTO,REFERENCIA from [CP] WHERE REFERENCIA=@REFERENCIA", db)
            sqlcomand.Parameters.AddWithValue("@REFERENCIA", If(Control, ""))
            Resultado = sqlcomand.ExecuteReader
            While Resultado.Read
                Cb1 = CDbl(Resultado.Item("GRAVADO"))
            End While
            db.Close()
            Return Cb1 * (Coef / 100)
        Catch
            PROCESAR_ERROR("DEVOLVER_RETENCION", Err.Number, Err.Description, True, False)
            Err.Clear()
            If db IsNot Nothing Then db.Close()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Reports the padron as valid in every case.
    ''' </summary>
    Function VIGENCIA_PADRON() As Boolean
        Return True
    End Function

End Module
