' Gathers the figures for a Ganancias withholding on supplier payments. The month functions take
' the month and year from DEVOLVER_FECHA_SERVER and sum either the taxable amounts in [VISTA
' OP-GRAVADO] or the withholdings in [VISTA RET GANANCIAS]. DEVOLVER_GRAVADO_OP sums the taxable
' amount of one payment order. CALCULA_IMPORTE_GANANCIAS picks the bracket of a regime that fits a
' given amount and leaves it in the module-level Gan_ fields, which callers read after it returns
' True. The DEVOLVER_ functions report failures through PROCESAR_ERROR and return -1.
Imports System.Data.SqlClient

Module KRN_Ganancias

    Public RetieneGanancias As String = ""
    ''' <summary>
    ''' Gan_MinimoNoImponible through Gan_Piso hold the bracket chosen by the last
    ''' CALCULA_IMPORTE_GANANCIAS call and are shared by all callers.
    ''' </summary>
    Public Gan_MinimoNoImponible As Double
    Public Gan_Minimo As Double
    Public Gan_Alicuota As Double
    Public Gan_GravadoCalculo As Double
    Public Gan_Piso As Double
    Public Gan_MensualAcumulado As Double


    Public Function DEVOLVER_GRAVADO_MES_CURSO(ByVal IdProveedor As Integer) As Double
        Dim ConexionSQL As SqlClient.SqlConnection = Nothing
        Try
            Dim fn As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim FechaDev = fn.DEVOLVER_FECHA_SERVER(False)
            Dim sFechaActual As String = FORMATO_FECHA(FechaDev)

            ' Month and Year parse sFechaActual as text under the current culture, so they rely on
            ' FORMATO_FECHA writing it in an order that culture reads.
            Dim mes As Integer = Month(sFechaActual)
            Dim año As Integer = Year(sFechaActual)

            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim Control As String = "?"

            Dim Gravado As Double
            ConexionSQL.Open()
            ' A payment order matches when the supplier is either its entity or its supplier.
            ' Annulled orders are left out, and rows are sorted by CONTROL so repeats sit next to
            ' each other.
            Dim sSQLstring = "Select * " & _
                             "from [VISTA OP-GRAVADO] " & _
                             "where (ID_ENTIDAD = " & IdProveedor & " OR ID_PROVEEDOR = " & IdProveedor & ") and ANULADO_B <> 1 and MONTH(FECHA_OP) = " & mes & " and YEAR(FECHA_OP) = " & año & _
                              " order by [CONTROL]"

            cmd = New SqlClient.SqlCommand(sSQLstring, ConexionSQL)

            Dim rs As SqlClient.SqlDataReader = cmd.ExecuteReader()

            While rs.Read()
                'EN LA VISTA OP-GRAVADO HAY DATOS DUPLICADOS POR LOS ANTICIPOS A PROVEEDORES EN EL DEBE Y EN EL HABER DEL CTA CTE IGUAL SI LOS MANEJA 
                'EN ENTIDAD = NULL Y EN PROVEEDOR = EL MISMO PROVEEDOR POR LO TANTO SI ENTRA EN EL BUCLE PORQUE PASO EL CHECK DE LA IF, AL SEGUNDO DATO 
                'DE ANTICIPO NO LO TOMA EN LA SUMATORIA PORQUE EL BUCLE YA LO REALIZO
                If Control <> rs.Item("CONTROL") Then
                    Control = rs.Item("CONTROL")

                    If (rs.Item("CONCEPTO").ToString.Contains("ANP-X") Or rs.Item("CONCEPTO").ToString.Contains("Anticipo a Pro")) Then
                        ' Advance rows add SALDO divided by 1.21, so 1210 adds 1000.
                        Gravado += Math.Round(CDbl(rs.Item("SALDO")) / 1.21, 2)
                    ElseIf IsDBNull(rs.Item("GRAVADO")) Then
                        ' A null GRAVADO adds nothing; rows summed before it are kept.
                    Else
                        Gravado += Math.Round(CDbl(rs.Item("GRAVADO")), 2)
                    End If
                End If
            End While

            ConexionSQL.Close()

            fn = Nothing

            DEVOLVER_GRAVADO_MES_CURSO = Gravado

        Catch
            PROCESAR_ERROR("DEVOLVER_GRAVADO_MES_CURSO", Err.Number, Err.Description)
            Err.Clear()
            If ConexionSQL IsNot Nothing Then ConexionSQL.Close()

            DEVOLVER_GRAVADO_MES_CURSO = -1
        End Try

    End Function

    Public Function DEVOLVER_SUMATORIA_RETENCIONES_MES_CURSO(ByVal IdProveedor As Integer) As Double
        Try

            Dim fn = New KRN_FuncionesGenerales.FuncionesGenerales

            Dim FechaDev = fn.DEVOLVER_FECHA_SERVER(False)
            Dim sFechaActual As String = FORMATO_FECHA(FechaDev)

            Dim mes As Integer = Month(sFechaActual)
            Dim año As Integer = Year(sFechaActual)

            ' Only ID_ENTIDAD is matched here, and Math.Abs turns a negative sum positive.
            Dim Retenciones As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IMP_RETENC) from [VISTA RET GANANCIAS] where ID_ENTIDAD = " & IdProveedor & " and ANULADA <> 1 and MES = " & mes & " and AÑO = " & año), 2))

            fn = Nothing

            DEVOLVER_SUMATORIA_RETENCIONES_MES_CURSO = Retenciones
        Catch
            PROCESAR_ERROR("DEVOLVER_SUMATORIA_RETENCIONES_MES_CURSO", Err.Number, Err.Description)
            Err.Clear()
            DEVOLVER_SUMATORIA_RETENCIONES_MES_CURSO = -1
        End Try
    End Function

    Public Function DEVOLVER_GRAVADO_OP(ByVal NroOP As Integer) As Double
        Try
            Dim GravadoOP As Double = 0
            Dim RestaAnticOP As Double = 0

            ' Only rows with no ALICUOTA count toward GRAVADO. Advance rows are added separately
            ' from SALDO.
            GravadoOP = Math.Abs(Math.Round(SUMAR_SQL("Select sum(GRAVADO) from [VISTA OP-GRAVADO] where ALICUOTA IS NULL AND NRO_OP=" & NroOP), 2))
            RestaAnticOP = Math.Abs(Math.Round(SUMAR_SQL("Select sum(SALDO) from [VISTA OP-GRAVADO] where CONCEPTO='Anticipo a Proveedores' AND NRO_OP=" & NroOP), 2))
            ' This is divided after rounding and not rounded again, so 121 becomes 100 but 100
            ' becomes about 82.64.
            RestaAnticOP = RestaAnticOP / 1.21

            DEVOLVER_GRAVADO_OP = GravadoOP + RestaAnticOP
        Catch
            PROCESAR_ERROR("DEVOLVER_GRAVADO_OP", Err.Number, Err.Description)
            Err.Clear()
            DEVOLVER_GRAVADO_OP = -1
        End Try

    End Function

    ''' <summary>
    ''' The regime's brackets are tried from the highest IMPONIBLE down. The first bracket where
    ''' Gravado minus IMPONIBLE lies between MINIMO and MAXIMO is kept. For example, Gravado 50000
    ''' against IMPONIBLE 10000, MINIMO 0 and MAXIMO 100000 gives Gan_GravadoCalculo 40000. The
    ''' function returns True even when no row fits, leaving the fields at zero.
    ''' </summary>
    Public Function CALCULA_IMPORTE_GANANCIAS(ByVal IdEntidad As Integer, ByVal Regimen As Integer, ByVal Gravado As Double) As Boolean
        Dim ConexionSQL As SqlClient.SqlConnection = Nothing
        Try
            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim Ganancias As Double = 0

            ' All five are reset, so they stay zero when nothing matches.
            Gan_MinimoNoImponible = 0
            Gan_Minimo = 0
            Gan_Alicuota = 0
            Gan_GravadoCalculo = 0
            Gan_Piso = 0

            Dim Impo As Double
            Dim Gra_Calc As Double

            ConexionSQL.Open()


            cmd = New SqlClient.SqlCommand("Select * from [VISTA RETENCION GANANCIAS] where ID_RG=" & Regimen & " ORDER BY RG,IMPONIBLE DESC", ConexionSQL)
            Dim rs As SqlClient.SqlDataReader = cmd.ExecuteReader()

            Impo = 0
            Gra_Calc = 0

            While rs.Read()

                '// CALCULO SOBRE IMPONIBLE: PARA CADA ITEM SE APLICA UNA ALICUOTA DISTINTA
                Impo = rs.Item("IMPONIBLE")
                Gra_Calc = Gravado - Impo

                If (Gra_Calc >= CDbl(rs.Item("MINIMO"))) And (Gra_Calc <= CDbl(rs.Item("MAXIMO"))) Then

                    Gan_MinimoNoImponible = rs.Item("IMPONIBLE")
                    Gan_Minimo = rs.Item("MINIMO")
                    ' TASA is a percentage and is stored as a fraction, so 2 becomes 0.02.
                    Gan_Alicuota = (CDbl(rs.Item("TASA")) / 100)
                    Gan_GravadoCalculo = Gra_Calc
                    Gan_Piso = rs.Item("PISO")


                    Exit While
                End If


            End While


            ConexionSQL.Close()
            Return True
        Catch
            PROCESAR_ERROR("CALCULA_IMPORTE_GANANCIAS", Err.Number, Err.Description)
            Err.Clear()
            If ConexionSQL IsNot Nothing Then ConexionSQL.Close()
            Return False
        End Try


    End Function

End Module
