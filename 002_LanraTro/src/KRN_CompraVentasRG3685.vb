' Builds the fixed-width text files for one fiscal month: a header file plus voucher and aliquot
' files for sales and for purchases, all in an AFIP folder named by year and month under PathPRG.
' GENERAR_TXT deletes the five files, writes the header, then reads the period's vouchers from
' [VISTA CP], sending rows whose PROVEEDOR_B is not 1 to the sales writer and the rest to the
' purchase writer. Each voucher writer first calls DEVOLUCION_INFO_COMPROBANTE, which loads the
' row into the shared mComprobante and appends one aliquot line for each VAT amount it finds; the
' voucher line is appended afterwards. The module-level fields fic, mComprobante and the period
' locals carry state between these calls, so GENERAR_TXT has to run before the other methods.
Imports DevExpress.XtraEditors

Module KRN_CompraVentasRG3685

    ''' <summary>
    ''' Holds one voucher already formatted for output: most amount fields are sign-free cent
    ''' strings passed through MASCARA_CEROS with width 15, while the two aliquot amounts stay as
    ''' plain decimal text and are scaled to cents only when an aliquot line is written.
    ''' </summary>
    Public Structure Comprobante
        ''CABEZERA
        Dim Fecha As String
        Dim Sucursal As String
        Dim CodComprobante As String
        Dim NroComprobante As String
        Dim Entidad As String
        Dim NroCuit As String
        Dim Neto As String
        Dim TotalIVA As String
        Dim TotalComprobante As String
        Dim Retenido As String
        Dim Letra As String

        'ALICUOTA
        Dim AlicuotaIVA As String

        ''COMPRAS
        Dim Exento As String
        Dim PercepcionesIIBB As String
        Dim PercepcionesIIBBProvincial As String
        Dim TotalPercepcionesIIBB As String
        Dim FechaVencPago As String 'AAAAMMDD
        Dim DNI As String
        ''' <summary>
        ''' Number of aliquot lines written for the current voucher; it is reset to 0 for each
        ''' voucher and can reach at most 4 here, so it is appended as a single digit.
        ''' </summary>
        Dim CantAlicuotas As Integer
        ''' <summary>
        ''' Net amount for one rate, derived from that rate's VAT and rounded to whole units rather
        ''' than read from the row.
        ''' </summary>
        Dim ImporteNetoAlicuotaIVA As String
        Dim ImporteAlicuotaIVA As String
        Dim CodMoneda As String
        ''' <summary>
        ''' Exchange rate as four integer digits followed by six decimal digits, built in
        ''' DEVOLUCION_INFO_COMPROBANTE.
        ''' </summary>
        Dim TipoCambio As String
        Dim ImpuestosInternos As String
        Dim PercepcionesIVA As String
    End Structure
    ''' <summary>
    ''' Current voucher, overwritten field by field on each DEVOLUCION_INFO_COMPROBANTE call; any
    ''' field not reassigned keeps the previous voucher's value.
    ''' </summary>
    Public mComprobante As Comprobante
    ''' <summary>
    ''' Path the next writer appends to; each voucher and aliquot writer sets it itself, but
    ''' REGISTRAR_CABEZERA relies on GENERAR_TXT setting it just before the call.
    ''' </summary>
    Public fic As String
    ''' <summary>
    ''' Period captured by GENERAR_TXT and used by the writers for the folder part of every output
    ''' path.
    ''' </summary>
    Dim MesPeriodoLocal As String
    Dim AñoPeriodoLocal As String

    ''' <summary>
    ''' Returns dato cut or right-padded with spaces to exactly Longitud characters: ("ABC", 5)
    ''' gives "ABC  " and ("ABCDEF", 5) gives "ABCDE". If anything throws, for example Mid with a
    ''' negative length, the untouched input is returned.
    ''' </summary>
    Public Function Espacios(ByVal dato As String, ByVal Longitud As Integer) As String
        Dim dato1 As String = dato
        Try
            Dim i As Long = 1
            ' An input of exactly Longitud characters also goes through Mid, which returns it
            ' unchanged.
            If Len(dato) >= Longitud Then
                dato = Mid(dato, 1, Longitud)
                Return dato
            Else
                ' One space is added per pass, and the loop returns as soon as the length reaches
                ' Longitud, which it always does because it starts below it.
                While True
                    If Len(dato) < Longitud Then
                        dato = dato + " "
                    End If
                    If Len(dato) = Longitud Then
                        dato1 = dato
                        Return dato1
                    End If
                    i = i + 1

                End While
            End If

        Catch ex As Exception
            Return dato1
        End Try
    End Function

    ''' <summary>
    ''' Regenerates every file for the month and year, returning True only if the header and every
    ''' sales and purchase voucher were written; the first failure shows a message and stops,
    ''' leaving the files partly written. The folder comes from these arguments, but the file names
    ''' built inside the writers take year and month from the text boxes of RPT_ComprasVentasRG3685,
    ''' so both need to name the same period for the writers to hit the files deleted here.
    ''' </summary>
    Public Function GENERAR_TXT(ByVal MesPeriodo As String, ByVal AñoPeriodo As String) As Boolean
        'REGINFO_CV_CABECERA_201102.TXT
        MesPeriodoLocal = MesPeriodo
        AñoPeriodoLocal = AñoPeriodo
        ' The folder is created if missing so that the StreamWriter calls in the writers can
        ' create their files inside it.
        If Not System.IO.Directory.Exists(PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2)) Then
            System.IO.Directory.CreateDirectory(PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2))
        End If

        Dim Conex As SqlClient.SqlConnection = Nothing
        Try
            ''CABEZERA
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_CABECERA_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            ' Every writer opens its file in append mode, so the old files are deleted first to
            ' keep a rerun from adding to the previous output; File.Delete does nothing when the
            ' file does not exist.
            System.IO.File.Delete(fic)
            System.Threading.Thread.Sleep(500)

            ''VENTAS
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_VENTAS_CBTE_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            System.IO.File.Delete(fic)
            System.Threading.Thread.Sleep(500)
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_VENTAS_ALICUOTAS_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            System.IO.File.Delete(fic)
            System.Threading.Thread.Sleep(500)

            Dim Comando As SqlClient.SqlCommand
            Dim Lector As SqlClient.SqlDataReader

            ''COMPRAS
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_COMPRAS_CBTE_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            System.IO.File.Delete(fic)
            System.Threading.Thread.Sleep(500)
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_COMPRAS_ALICUOTAS_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            System.IO.File.Delete(fic)
            System.Threading.Thread.Sleep(500)


            Dim ImpNetoGrav As Double
            Dim ImpExento As Double


            ' REGISTRAR_CABEZERA writes to fic without setting it, so fic must point at the header
            ' file at this moment.
            fic = PathPRG + "AFIP\" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + "\REGINFO_CV_CABECERA_" + AñoPeriodo + MASCARA_CEROS(MesPeriodo, 2) + ".TXT"
            If Not REGISTRAR_CABEZERA() Then
                XtraMessageBox.Show("Hubo un error en la cabezera de registro, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' One connection serves both queries, opened and closed around each, so closing it
            ' also closes the first reader before the second command runs.
            Conex = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Comando = New SqlClient.SqlCommand
            ImpNetoGrav = 0
            ImpExento = 0

            '' VENTAS
            Conex.Open()
            ' Sales are the non-void vouchers of the period whose PROVEEDOR_B is not 1, limited to
            ' the six TC values that DEVOLUCION_INFO_COMPROBANTE maps to codes; ordering by ID_CP
            ' fixes the line order of the output files.
            Comando = New SqlClient.SqlCommand("SELECT ID_CP,ANULADA_B,PROVEEDOR_B,TC,MES_FISCAL,AÑO_FISCAL " & _
                                               "FROM [VISTA CP] " & _
                                               "WHERE MES_FISCAL = @MesFiscal" & _
                                               " AND AÑO_FISCAL = @AnioFiscal" & _
                                               " AND (TC = 'FC' OR TC = 'NC' OR TC = 'ND' OR TC = 'FCE' OR TC = 'NDE' OR TC = 'NCE') " & _
                                               "AND ANULADA_B <> 1 AND PROVEEDOR_B <> 1 " & _
                                               "ORDER BY ID_CP", Conex)
            ' CInt throws on non-numeric period text, which ends in the Catch and returns False.
            Comando.Parameters.AddWithValue("@MesFiscal", CInt(MesPeriodo))
            Comando.Parameters.AddWithValue("@AnioFiscal", CInt(AñoPeriodo))
            Lector = Comando.ExecuteReader ' Generamos nuestro objeto de lectura
            While Lector.Read()
                ' Each row appends its aliquot lines and then its voucher line before the next row
                ' is read.
                If Not REGISTRAR_VENTAS_COMPROBANTES(Lector.Item("ID_CP")) Then
                    XtraMessageBox.Show("Hubo un error en la registración comprobantes ventas, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Conex.Close()
                    Return False
                End If
            End While
            Conex.Close()

            '' COMPRAS
            Conex.Open()
            ' Purchases use the same filter with the opposite test, PROVEEDOR_B = 1.
            Comando = New SqlClient.SqlCommand("SELECT ID_CP,ANULADA_B,PROVEEDOR_B,TC,MES_FISCAL,AÑO_FISCAL " & _
                                               "FROM [VISTA CP] " & _
                                               "WHERE MES_FISCAL = @MesFiscal" & _
                                               " AND AÑO_FISCAL = @AnioFiscal" & _
                                               " AND (TC = 'FC' OR TC = 'NC' OR TC = 'ND' OR TC = 'FCE' OR TC = 'NDE' OR TC = 'NCE') " & _
                                               "AND ANULADA_B <> 1 AND PROVEEDOR_B = 1 " & _
                                               "ORDER BY ID_CP", Conex)
            Comando.Parameters.AddWithValue("@MesFiscal", CInt(MesPeriodo))
            Comando.Parameters.AddWithValue("@AnioFiscal", CInt(AñoPeriodo))
            Lector = Comando.ExecuteReader ' Generamos nuestro objeto de lectura
            While Lector.Read()
                If Not REGISTRAR_COMPRAS_COMPROBANTES(Lector.Item("ID_CP")) Then
                    XtraMessageBox.Show("Hubo un error en la registración comprobantes ventas, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Conex.Close()
                    Return False
                End If
            End While
            Conex.Close()


            Return True
        Catch ex As Exception
            ' Any file or database exception is reported through PROCESAR_ERROR, and the
            ' connection is closed if it was created.
            PROCESAR_ERROR("GENERAR_TXT", Err.Number, Err.Description, True, False)
            Err.Clear()
            If Conex IsNot Nothing Then Conex.Close()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads voucher ID_CP into mComprobante, converting amounts to sign-free cents and mapping TC
    ''' plus LETRA to a three-digit code, and appends one aliquot line per nonzero VAT rate, plus
    ''' one for exempt amounts, to the sales or purchase aliquot file chosen by EsVenta. Returns
    ''' False on an unknown currency name or on an exception.
    ''' </summary>
    Public Function DEVOLUCION_INFO_COMPROBANTE(ByVal IdComprobante As String, ByVal EsVenta As Boolean) As Boolean
        Dim Conexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim df As New DataSet
        Try

            Dim str As String
            str = "Select * from [VISTA CP] where ID_CP=@IdCp"
            Dim da As New SqlClient.SqlDataAdapter(str, Conexion)
            ' CLng throws on a non-numeric id, which returns False through the Catch.
            da.SelectCommand.Parameters.AddWithValue("@IdCp", CLng(IdComprobante))
            ' Fill opens and closes the connection itself when it is closed.
            da.Fill(df)

            Dim Entidad As String
            Dim ImportePercepcionesIIBBNacional As Double
            Dim ImportePercepcionesIIBBProvincial As Double
            Dim Cotizacion As Double

            Dim dt As DataTable = df.Tables(0)
            ' One row is expected; with zero rows no field is assigned, True is returned and
            ' mComprobante still holds the previous voucher.
            If dt.Rows.Count = 1 Then
                mComprobante.Letra = dt.Rows(0).Item("LETRA")

                ' TC and LETRA together pick the code; a letter with no case, such as E or M on
                ' the electronic types, leaves CodComprobante as it was for the previous voucher.
                Select Case dt.Rows(0).Item("TC")
                    Case "FC"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "001"
                            Case "B"
                                mComprobante.CodComprobante = "006"
                            Case "C"
                                mComprobante.CodComprobante = "011"
                            Case "E"
                                mComprobante.CodComprobante = "019"
                            Case "M"
                                mComprobante.CodComprobante = "051"
                        End Select
                    Case "ND"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "002"
                            Case "B"
                                mComprobante.CodComprobante = "007"
                            Case "C"
                                mComprobante.CodComprobante = "012"
                            Case "E"
                                mComprobante.CodComprobante = "020"
                            Case "M"
                                mComprobante.CodComprobante = "052"
                        End Select
                    Case "NC"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "003"
                            Case "B"
                                mComprobante.CodComprobante = "008"
                            Case "C"
                                mComprobante.CodComprobante = "013"
                            Case "E"
                                mComprobante.CodComprobante = "021"
                            Case "M"
                                mComprobante.CodComprobante = "053"
                        End Select
                    Case "FCE"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "201"
                            Case "B"
                                mComprobante.CodComprobante = "206"
                            Case "C"
                                mComprobante.CodComprobante = "211"
                        End Select
                    Case "NDE"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "202"
                            Case "B"
                                mComprobante.CodComprobante = "207"
                            Case "C"
                                mComprobante.CodComprobante = "212"
                        End Select
                    Case "NCE"
                        Select Case mComprobante.Letra
                            Case "A"
                                mComprobante.CodComprobante = "203"
                            Case "B"
                                mComprobante.CodComprobante = "208"
                            Case "C"
                                mComprobante.CodComprobante = "213"
                        End Select
                End Select

                ' The voucher writers read Fecha back with CDate, so the text FORMATO_FECHA
                ' returns has to be one CDate accepts.
                mComprobante.Fecha = FORMATO_FECHA(CDate(dt.Rows(0).Item("FECHA")))
                mComprobante.Sucursal = MASCARA_CEROS(dt.Rows(0).Item("TALONARIO").ToString, 5)
                mComprobante.NroComprobante = MASCARA_CEROS(dt.Rows(0).Item("NRO").ToString, 20)
                Entidad = dt.Rows(0).Item("ENTIDAD").ToString
                ' Longer names are cut here and shorter ones padded by Espacios, so the stored
                ' name is always 30 characters wide.
                If Len(Entidad) > 30 Then
                    Entidad = Entidad.Substring(0, 30)
                End If
                mComprobante.Entidad = Espacios(Entidad, 30)
                mComprobante.NroCuit = MASCARA_CEROS(Replace(dt.Rows(0).Item("CUIT").ToString, "-", ""), 20)
                ' Amounts become whole cents with the sign dropped: a credit note TOTAL of
                ' -1234.56 gives Round(-123456) and then 123456, before MASCARA_CEROS with width
                ' 15.
                mComprobante.Neto = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("GRAVADO")) * 100)).ToString, 15)
                mComprobante.TotalIVA = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA")) * 100)).ToString, 15)
                mComprobante.TotalComprobante = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("TOTAL")) * 100)).ToString, 15)
                mComprobante.Retenido = MASCARA_CEROS("0", 15)
                mComprobante.Exento = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("EXENTO")) * 100)).ToString, 15)
                ImportePercepcionesIIBBNacional = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IB")) * 100))
                mComprobante.PercepcionesIIBB = MASCARA_CEROS(ImportePercepcionesIIBBNacional.ToString, 15)
                ImportePercepcionesIIBBProvincial = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IB_PCIA")) * 100))
                mComprobante.PercepcionesIIBBProvincial = MASCARA_CEROS(ImportePercepcionesIIBBProvincial.ToString, 15)
                ' The total of IIBB perceptions adds the two cent amounts before either is padded,
                ' for example 150 + 75 = 225.
                mComprobante.TotalPercepcionesIIBB = MASCARA_CEROS((ImportePercepcionesIIBBNacional + ImportePercepcionesIIBBProvincial).ToString, 15)
                mComprobante.FechaVencPago = FORMATO_FECHA(CDate(dt.Rows(0).Item("FECHA_VENC")))
                mComprobante.DNI = MASCARA_CEROS(Replace(dt.Rows(0).Item("DNI").ToString, ".", ""), 20)
                ' Each rate block below fills the aliquot fields, appends one aliquot line at once
                ' and counts it, so when the voucher line is built these fields hold only the last
                ' rate written.
                mComprobante.CantAlicuotas = 0
                If CDbl(dt.Rows(0).Item("IVA21")) <> 0 Then
                    mComprobante.AlicuotaIVA = "0005"
                    mComprobante.ImporteAlicuotaIVA = CStr(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA21")), 2)))
                    ' IVA21 of 210.37 gives 210.37 / 0.21 = 1001.76, stored as a net of 1002 and
                    ' later written as 100200 cents.
                    mComprobante.ImporteNetoAlicuotaIVA = CStr(Math.Abs(Math.Round((CDbl(mComprobante.ImporteAlicuotaIVA) / 0.21))))
                    If EsVenta Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If
                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1
                End If
                If CDbl(dt.Rows(0).Item("IVA27")) <> 0 Then
                    mComprobante.AlicuotaIVA = "0006"
                    mComprobante.ImporteAlicuotaIVA = CStr(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA27")), 2)))
                    ' Same derivation at 27%: a VAT of 270 gives a net of 1000.
                    mComprobante.ImporteNetoAlicuotaIVA = CStr(Math.Abs(Math.Round((CDbl(mComprobante.ImporteAlicuotaIVA) / 0.27))))
                    If EsVenta Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If
                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1
                End If
                If CDbl(dt.Rows(0).Item("IVA105")) <> 0 Then
                    mComprobante.AlicuotaIVA = "0004"
                    mComprobante.ImporteAlicuotaIVA = CStr(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA105")), 2)))
                    ' At 10.5%, a VAT of 105.50 gives 1004.76, stored as a net of 1005.
                    mComprobante.ImporteNetoAlicuotaIVA = CStr(Math.Abs(Math.Round((CDbl(mComprobante.ImporteAlicuotaIVA) / 0.105))))
                    If EsVenta Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If
                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1
                End If
                ' Exento already holds sign-free cents, so this holds for any nonzero exempt
                ' amount; letter C vouchers get no exempt aliquot line, matching the voucher
                ' writers, which put zeros in the exempt field for C.
                If CDbl(mComprobante.Exento) / 100 > 0 And mComprobante.Letra <> "C" Then
                    mComprobante.AlicuotaIVA = "0003"
                    ' Assigning 0 to these string fields stores "0", so the aliquot line carries
                    ' zero net and zero VAT.
                    mComprobante.ImporteAlicuotaIVA = 0
                    mComprobante.ImporteNetoAlicuotaIVA = 0
                    If EsVenta Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If
                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1
                End If

                ' Internal taxes and IVA perceptions use the same cent conversion; they are set
                ' after the aliquot lines, which do not use them.
                mComprobante.ImpuestosInternos = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IMP_INT")) * 100)).ToString, 15)
                mComprobante.PercepcionesIVA = MASCARA_CEROS(Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IVA")) * 100)).ToString, 15)

                Cotizacion = CDbl(dt.Rows(0).Item("COT_MONEDA"))
                ' Splits the rate into integer and six-decimal parts: 1.5 gives Int 1 for the
                ' four-digit part and Round(0.5 * 1000000) = 500000 for the six-digit part.
                mComprobante.TipoCambio = MASCARA_CEROS(Int(Cotizacion).ToString, 4) + MASCARA_CEROS(Math.Round((Cotizacion - Int(Cotizacion)) * 1000000).ToString, 6)

                ' Currency is chosen by the exact NOMBRE text; any other name shows a message and
                ' returns False after this voucher's aliquot lines have already been appended, and
                ' GENERAR_TXT then stops without writing its voucher line.
                Select Case dt.Rows(0).Item("NOMBRE").ToString
                    Case "1-Pesos"
                        mComprobante.CodMoneda = "PES"
                    Case "2-Dólares"
                        mComprobante.CodMoneda = "DOL"
                    Case "3-Euros"
                        mComprobante.CodMoneda = "060"
                    Case Else
                        mComprobante.CodMoneda = "???"
                        XtraMessageBox.Show("Hubo un error el codigo de la moneda, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                End Select
            ElseIf dt.Rows.Count > 1 Then
                Stop 'Error 
            End If


            dt.Clear()
            dt = Nothing
            da = Nothing
            df.Clear()
            df = Nothing

            Conexion.Close()
            Conexion = Nothing

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_INFO_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the single header line to the file named by fic: the company CUIT, the year and
    ''' month from the form's text boxes, then fixed flags and a zero filler.
    ''' </summary>
    Public Function REGISTRAR_CABEZERA() As Boolean
        Try
            Dim Linea As String
            Linea = ""

            ' Dashes are removed before MASCARA_CEROS with width 11, so a formatted CUIT yields
            ' its digits only.
            Linea = Linea + MASCARA_CEROS(Replace(msCuitEmpresa, "-", ""), 11)
            Linea = Linea + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtAño.Text, 4) + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtMes.Text, 2)
            Linea = Linea + "00" ''Secuencia
            Linea = Linea + "N" ''Sin movimiento
            Linea = Linea + "N" ''OPerado por el responsable inscripto
            Linea = Linea + " "
            Linea = Linea + "000000000000000000000000000000000000000000000000000000000000" ''Filler

            ' Code page 1252 stores each character in one byte, which keeps accented text from
            ' shifting the fixed positions; the True argument opens the file for appending.
            Dim MiStreamWriter As New System.IO.StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            MiStreamWriter.WriteLine(Linea)
            MiStreamWriter.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("REGISTRAR_CABEZERA", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one sales voucher line: it loads the voucher, which also appends its aliquot lines,
    ''' then concatenates fixed-width fields in a set order, so changing any field's width shifts
    ''' every field after it.
    ''' </summary>
    Public Function REGISTRAR_VENTAS_COMPROBANTES(ByVal IdComprobante As String) As Boolean
        Try
            Dim Linea As String
            Linea = ""

            If Not DEVOLUCION_INFO_COMPROBANTE(IdComprobante, True) Then Return False

            ' Fecha is parsed again and written as yyyyMMdd.
            Linea = Linea + CDate(mComprobante.Fecha).ToString("yyyy")
            Linea = Linea + CDate(mComprobante.Fecha).ToString("MM")
            Linea = Linea + CDate(mComprobante.Fecha).ToString("dd")
            Linea = Linea + mComprobante.CodComprobante
            Linea = Linea + mComprobante.Sucursal
            ' The same voucher number fills two consecutive fields.
            Linea = Linea + mComprobante.NroComprobante
            Linea = Linea + mComprobante.NroComprobante

            ' For the listed codes, a total of at least 1000 uses 80 with the CUIT when it is
            ' nonzero, else 96 with the DNI, and a smaller total uses 99 with the DNI; for example
            ' TotalComprobante 000000000123450 is 1234.50, so such a voucher with no CUIT gets 96
            ' plus the DNI. All other codes use 80 with the CUIT.
            Select Case mComprobante.CodComprobante
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    If CDbl(mComprobante.TotalComprobante) / 100 >= 1000 Then
                        If CDbl(mComprobante.NroCuit) <> 0 Then
                            Linea = Linea + "80"
                            Linea = Linea + mComprobante.NroCuit
                        Else
                            Linea = Linea + "96"
                            Linea = Linea + mComprobante.DNI
                        End If
                    Else
                        Linea = Linea + "99"
                        Linea = Linea + mComprobante.DNI
                    End If
                Case Else
                    Linea = Linea + "80"
                    Linea = Linea + mComprobante.NroCuit
            End Select

            Linea = Linea + mComprobante.Entidad
            Linea = Linea + mComprobante.TotalComprobante
            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor
            Linea = Linea + "000000000000000" ' IVA Comisiones
            If mComprobante.Letra = "C" Then ''En los comprobantes clase 'C' no se discrimina el monto de IVA y tampoco va el Monto que no es objeto de IVA 
                Linea = Linea + "000000000000000"
            Else
                Linea = Linea + mComprobante.Exento
            End If

            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor
            Linea = Linea + mComprobante.TotalPercepcionesIIBB
            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor

            Linea = Linea + mComprobante.ImpuestosInternos
            ' Sales lines always carry PES and a fixed rate of one in the four-plus-six digit
            ' layout, instead of the CodMoneda and TipoCambio loaded for the voucher.
            Linea = Linea + "PES"
            Linea = Linea + "0001000000"
            ' The count is the number of aliquot lines DEVOLUCION_INFO_COMPROBANTE just appended
            ' for this voucher.
            Linea = Linea + mComprobante.CantAlicuotas.ToString '' Cantidad de alicuotas de IVA
            ' E is written whenever the exempt amount is nonzero, letter C included.
            If CDbl(mComprobante.Exento) / 100 > 0 Then
                Linea = Linea + "E"
            Else
                Linea = Linea + " "
            End If
            Linea = Linea + "00000000000000000000000"

            ' fic is set only now because the aliquot writers called from
            ' DEVOLUCION_INFO_COMPROBANTE overwrite it; the folder comes from the period locals
            ' and the file name from the form's text boxes.
            fic = PathPRG + "AFIP\" + AñoPeriodoLocal + MASCARA_CEROS(MesPeriodoLocal, 2) + "\REGINFO_CV_VENTAS_CBTE_" + RPT_ComprasVentasRG3685.txtAño.Text + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtMes.Text, 2) + ".TXT"
            Dim MiStreamWriter As New System.IO.StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            MiStreamWriter.WriteLine(Linea)
            MiStreamWriter.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("REGISTRAR_VENTAS_COMPROBANTES", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends one sales aliquot line built from the aliquot fields, which
    ''' DEVOLUCION_INFO_COMPROBANTE fills just before each call for the rate being written.
    ''' </summary>
    Public Function REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS() As Boolean
        Try
            ''VENTAS
            fic = PathPRG + "AFIP\" + AñoPeriodoLocal + MASCARA_CEROS(MesPeriodoLocal, 2) + "\REGINFO_CV_VENTAS_ALICUOTAS_" + RPT_ComprasVentasRG3685.txtAño.Text + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtMes.Text, 2) + ".TXT"

            Dim Linea As String
            Linea = ""

            Linea = Linea + mComprobante.CodComprobante
            Linea = Linea + mComprobante.Sucursal
            Linea = Linea + mComprobante.NroComprobante
            ' The whole-unit net is scaled to cents, 1002 becoming 100200, while the VAT already
            ' has cents and 210.37 becomes 21037.
            Linea = Linea + MASCARA_CEROS(CStr(CDbl(mComprobante.ImporteNetoAlicuotaIVA) * 100), 15)
            Linea = Linea + mComprobante.AlicuotaIVA
            Linea = Linea + MASCARA_CEROS(CStr(Math.Round(CDbl(mComprobante.ImporteAlicuotaIVA) * 100)), 15)

            Dim MiStreamWriter As New System.IO.StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            MiStreamWriter.WriteLine(Linea)
            MiStreamWriter.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one purchase voucher line in the same way as the sales writer, but with blanks after
    ''' the number, the voucher's own currency and rate, IVA perceptions and the total VAT.
    ''' </summary>
    Public Function REGISTRAR_COMPRAS_COMPROBANTES(ByVal IdComprobante As String) As Boolean
        Try
            Dim Linea As String
            Linea = ""

            If Not DEVOLUCION_INFO_COMPROBANTE(IdComprobante, False) Then Return False

            Linea = Linea + CDate(mComprobante.Fecha).ToString("yyyy")
            Linea = Linea + CDate(mComprobante.Fecha).ToString("MM")
            Linea = Linea + CDate(mComprobante.Fecha).ToString("dd")
            Linea = Linea + mComprobante.CodComprobante
            Linea = Linea + mComprobante.Sucursal
            Linea = Linea + mComprobante.NroComprobante
            Linea = Linea + "                "

            ' For the listed codes both branches write 96 with the DNI, so the total does not
            ' change the result; other codes write 80 with the CUIT.
            Select Case mComprobante.CodComprobante
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    If CDbl(mComprobante.TotalComprobante) / 100 >= 1000 Then
                        Linea = Linea + "96"
                        Linea = Linea + mComprobante.DNI
                    Else
                        Linea = Linea + "96"
                        Linea = Linea + mComprobante.DNI
                    End If
                Case Else
                    Linea = Linea + "80"
                    Linea = Linea + mComprobante.NroCuit
            End Select

            Linea = Linea + mComprobante.Entidad
            Linea = Linea + mComprobante.TotalComprobante
            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor

            If mComprobante.Letra = "C" Then ''En los comprobantes clase 'C' no se discrimina el monto de IVA y tampoco va el Monto que no es objeto de IVA 
                Linea = Linea + "000000000000000" ' Monto que no es objeto del IVa
            Else
                Linea = Linea + mComprobante.Exento ' Monto que no es objeto del IVa
            End If

            Linea = Linea + mComprobante.PercepcionesIVA ' Perdepciones de IVA
            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor
            Linea = Linea + mComprobante.TotalPercepcionesIIBB
            Linea = Linea + "000000000000000" ' Impuesto Adicional al Valor
            Linea = Linea + mComprobante.ImpuestosInternos
            Linea = Linea + mComprobante.CodMoneda
            ' The four-plus-six digit rate built in DEVOLUCION_INFO_COMPROBANTE follows the
            ' currency code.
            Linea = Linea + mComprobante.TipoCambio
            Linea = Linea + mComprobante.CantAlicuotas.ToString ''Cantidad de alicuotas
            If CDbl(mComprobante.Exento) / 100 > 0 Then 'Codigo de operacion
                Linea = Linea + "E" ''En caso de que haya monto devuelto
            Else
                Linea = Linea + " "
            End If
            ' Total VAT, in sign-free cents, follows the operation code.
            Linea = Linea + mComprobante.TotalIVA
            ' Trailing fixed filler: zeros, a block of blanks, then fifteen zeros.
            Linea = Linea + "00000000000000000000000000                              000000000000000"

            ' Set after loading for the same reason as in the sales writer, because the purchase
            ' aliquot writer changes fic during DEVOLUCION_INFO_COMPROBANTE.
            fic = PathPRG + "AFIP\" + AñoPeriodoLocal + MASCARA_CEROS(MesPeriodoLocal, 2) + "\REGINFO_CV_COMPRAS_CBTE_" + RPT_ComprasVentasRG3685.txtAño.Text + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtMes.Text, 2) + ".TXT"
            Dim MiStreamWriter As New System.IO.StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            MiStreamWriter.WriteLine(Linea)
            MiStreamWriter.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("REGISTRAR_COMPRAS_COMPROBANTES", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends one purchase aliquot line; unlike the sales version it puts the counterpart's
    ''' identification between the voucher number and the amounts.
    ''' </summary>
    Public Function REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS() As Boolean
        Try
            ''COMPRAS
            fic = PathPRG + "AFIP\" + AñoPeriodoLocal + MASCARA_CEROS(MesPeriodoLocal, 2) + "\REGINFO_CV_COMPRAS_ALICUOTAS_" + RPT_ComprasVentasRG3685.txtAño.Text + MASCARA_CEROS(RPT_ComprasVentasRG3685.txtMes.Text, 2) + ".TXT"

            Dim Linea As String
            Linea = ""

            Linea = Linea + mComprobante.CodComprobante
            Linea = Linea + mComprobante.Sucursal
            Linea = Linea + mComprobante.NroComprobante
            ' Both branches write 96 with the DNI for the listed codes, so the threshold has no
            ' effect; other codes use 80 with the CUIT.
            Select Case mComprobante.CodComprobante
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    If CDbl(mComprobante.TotalComprobante) >= 1000 Then
                        Linea = Linea + "96"
                        Linea = Linea + mComprobante.DNI
                    Else
                        Linea = Linea + "96"
                        Linea = Linea + mComprobante.DNI
                    End If
                Case Else
                    Linea = Linea + "80"
                    Linea = Linea + mComprobante.NroCuit
            End Select

            ' Same cent scaling as the sales aliquot line: the whole-unit net times 100, and the
            ' VAT rounded to cents.
            Linea = Linea + MASCARA_CEROS(CStr(CDbl(mComprobante.ImporteNetoAlicuotaIVA) * 100), 15)
            Linea = Linea + mComprobante.AlicuotaIVA
            Linea = Linea + MASCARA_CEROS(CStr(Math.Round(CDbl(mComprobante.ImporteAlicuotaIVA) * 100)), 15)

            Dim MiStreamWriter As New System.IO.StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            MiStreamWriter.WriteLine(Linea)
            MiStreamWriter.Close()

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

End Module
