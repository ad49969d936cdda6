' Builds fixed-width monthly text files of vouchers and VAT aliquots for sales and purchases,
' reading from the [VISTA CP] view and writing into a folder under PathPRG named AFIP followed by
' year and month. GENERAR_LIBRO_IVA_DIGITAL deletes the four period files, then walks sales rows
' (PROVEEDOR_B <> 1) and purchase rows (PROVEEDOR_B = 1) in ID_CP order, passing each id to
' REGISTRAR_VENTAS_COMPROBANTES or REGISTRAR_COMPRAS_COMPROBANTES. Those first call
' DEVOLUCION_INFO_COMPROBANTE, which loads the voucher into the shared mComprobante record and,
' for each rate it finds, calls the matching aliquot writer to append one line; the voucher line
' is appended after that. All writers share fic, mComprobante and the period fields, so
' GENERAR_LIBRO_IVA_DIGITAL must run first to set the period, and every line is appended by a
' StreamWriter opened and closed for that single line.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Threading
Imports System.Text

Module KRN_LibroIvaDigitalRG4597

    ''' <summary>
    ''' Path of the file the next write goes to. Every writer reassigns it before opening its
    ''' StreamWriter, except REGISTRAR_CABEZERA, which appends to whatever path it holds when
    ''' called.
    ''' </summary>
    Public fic As String
    ''' <summary>
    ''' Single voucher record shared by all methods: DEVOLUCION_INFO_COMPROBANTE overwrites its
    ''' fields for each voucher and the writers read them, so any field not assigned in a given pass
    ''' keeps the previous voucher's value.
    ''' </summary>
    Public mComprobante As Comprobante
    ''' <summary>
    ''' Period month and year kept by GENERAR_LIBRO_IVA_DIGITAL; the writers use them for the folder
    ''' part of each path, while the file-name part comes from the RPT_LibroIvaDigitalRG4597 text
    ''' boxes.
    ''' </summary>
    Dim MesPeriodoLocal As String
    Dim AñoPeriodoLocal As String

    ''' <summary>
    ''' Returns dato cut or right-padded with spaces to exactly Longitud characters: with Longitud
    ''' 5, "ABC" becomes "ABC  " and "ABCDEFG" becomes "ABCDE". With a negative Longitud, Mid$
    ''' raises, and the empty Catch returns the saved copy, which is the unchanged input.
    ''' </summary>
    Public Function Espacios(ByVal dato As String, ByVal Longitud As Integer) As String
        Dim datobackup As String
        datobackup = dato

        Try
            Dim i As Long = 1
            ' Input already at or above Longitud is returned as its first Longitud characters;
            ' with Longitud 0 this yields an empty string.
            If Len(dato) >= Longitud Then
                dato = Mid$(dato, 1, Longitud)
                Return dato
            End If
            ' Each pass adds one space starting from below Longitud, so the length reaches
            ' Longitud exactly and the inner check returns the padded value.
            Do Until Len(dato) = Longitud
                If Len(dato) < Longitud Then
                    dato = dato & " "
                End If
                If Len(dato) = Longitud Then
                    datobackup = dato
                    Return datobackup
                End If
                i = i + 1
            Loop
        Catch ex As Exception
        End Try
        Return datobackup

    End Function

    ''' <summary>
    ''' Regenerates the four period files and returns True only when every sales and purchase
    ''' voucher was written. Both arguments must be accepted by CInt; a non-numeric value raises
    ''' inside the Try, is reported through PROCESAR_ERROR and yields False. The first voucher whose
    ''' writer returns False shows a warning and returns False, leaving the lines already appended
    ''' in place. A period with no matching rows writes nothing, so no files exist afterwards, yet
    ''' the result is still True.
    ''' </summary>
    Public Function GENERAR_LIBRO_IVA_DIGITAL(ByVal MesPeriodo As String, ByVal AñoPeriodo As String) As Boolean

        ' Kept at module level because the writer methods build their folder paths from these
        ' values rather than from parameters.
        MesPeriodoLocal = MesPeriodo
        AñoPeriodoLocal = AñoPeriodo

        ' The folder name is the year followed by the month as returned by MASCARA_CEROS with
        ' width 2; creating it here also keeps the following File.Delete calls from raising on a
        ' missing directory.
        If Not System.IO.Directory.Exists(USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2)) Then
            System.IO.Directory.CreateDirectory(USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2))
        End If

        Dim Conexion1 As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try

            Thread.Sleep(500)
            ' All four outputs are deleted first because every writer opens its file in append
            ' mode; File.Delete does nothing when the file is absent. The five half-second sleeps
            ' add about 2.5 seconds to every run.
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & "\LIBRO_IVA_DIGITAL_VENTAS_CBTE_" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & ".TXT"
            IO.File.Delete(fic)

            Thread.Sleep(500)
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & "\LIBRO_IVA_DIGITAL_VENTAS_ALICUOTAS_" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & ".TXT"
            IO.File.Delete(fic)

            Thread.Sleep(500)
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & "\LIBRO_IVA_DIGITAL_COMPRAS_CBTE_" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & ".TXT"
            IO.File.Delete(fic)

            Thread.Sleep(500)
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & "\LIBRO_IVA_DIGITAL_COMPRAS_ALICUOTAS_" & AñoPeriodo & USR_SQL.MASCARA_CEROS(MesPeriodo, 2) & ".TXT"
            IO.File.Delete(fic)

            Thread.Sleep(500)

            Dim cmd1 As New SqlCommand

            Dim Monto As Double = 0
            Dim TotalDescuento As Double = 0

            Dim drdatos1 As SqlDataReader

            ' Conexion1 serves only the outer reader; DEVOLUCION_INFO_COMPROBANTE fills through
            ' its own SqlConnection, so the open reader does not block those per-voucher queries.
            Conexion1.Open()

            '================================================================================
            'REGISTRO VENTAS COMPROBANTES Y ALICUOTAS
            '================================================================================

            cmd1 = New SqlCommand("SELECT ID_CP,ANULADA_B,PROVEEDOR_B,TC,MES_FISCAL,AÑO_FISCAL FROM [VISTA CP] WHERE MES_FISCAL = @MesFiscal AND AÑO_FISCAL = @AnioFiscal AND (TC = 'FC' OR TC = 'NC' OR TC = 'ND' OR TC = 'FCE' OR TC = 'NDE' OR TC = 'NCE') AND ANULADA_B <> 1 AND PROVEEDOR_B <> 1 ORDER BY ID_CP", Conexion1)
            ' Sales are the listed voucher types in the fiscal month and year that are neither
            ' annulled nor flagged as supplier. Under SQL comparison rules a NULL in ANULADA_B or
            ' PROVEEDOR_B fails the <> 1 test, so such rows are left out.
            cmd1.Parameters.AddWithValue("@MesFiscal", CInt(MesPeriodo))
            cmd1.Parameters.AddWithValue("@AnioFiscal", CInt(AñoPeriodo))
            ' ORDER BY ID_CP makes the lines of each output file follow voucher id order.
            drdatos1 = cmd1.ExecuteReader()

            While drdatos1.Read

                ' Only the ID_CP column of this reader is used; the writer receives it as a string
                ' and reloads the full row by that id.
                If REGISTRAR_VENTAS_COMPROBANTES(drdatos1("ID_CP")) = False Then
                    XtraMessageBox.Show("Hubo un error en la registración comprobantes ventas, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Conexion1.Close()
                    Return False
                End If

            End While
            ' Closing the connection ends this reader before Conexion1 is reopened and cmd1 and
            ' drdatos1 are reused for purchases.
            Conexion1.Close()

            '================================================================================
            'REGISTRO COMPRAS COMPROBANTES Y ALICUOTAS
            '================================================================================

            Conexion1.Open()

            cmd1 = New SqlCommand("SELECT ID_CP,ANULADA_B,PROVEEDOR_B,TC,MES_FISCAL,AÑO_FISCAL FROM [VISTA CP] WHERE MES_FISCAL = @MesFiscal AND AÑO_FISCAL = @AnioFiscal AND (TC = 'FC' OR TC = 'NC' OR TC = 'ND' OR TC = 'FCE' OR TC = 'NDE' OR TC = 'NCE') AND ANULADA_B <> 1 AND PROVEEDOR_B = 1 ORDER BY ID_CP", Conexion1)
            ' Purchases are the same voucher types for the period with PROVEEDOR_B = 1, still
            ' excluding annulled ones; they go to the COMPRAS files.
            cmd1.Parameters.AddWithValue("@MesFiscal", CInt(MesPeriodo))
            cmd1.Parameters.AddWithValue("@AnioFiscal", CInt(AñoPeriodo))
            drdatos1 = cmd1.ExecuteReader()

            While drdatos1.Read

                If REGISTRAR_COMPRAS_COMPROBANTES(drdatos1("ID_CP")) = False Then
                    XtraMessageBox.Show("Hubo un error en la registración comprobantes ventas, por favor comunicarse con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Conexion1.Close()
                    Return False
                End If

            End While
            Conexion1.Close()

            Return True


        Catch
            ' Any exception, including a failed Delete, Open or CInt, is reported, cleared and
            ' turned into False after the connection is closed.
            KRN_ManejoDeErrores.PROCESAR_ERROR("GENERAR_LIBRO_IVA_DIGITAL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Conexion1.Close()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads the [VISTA CP] row whose ID_CP equals IdComprobante into mComprobante as
    ''' ready-to-concatenate strings. While doing so it appends one aliquot line per applicable rate
    ''' to the sales or purchase aliquot file, depending on EsVenta. It returns True both when
    ''' exactly one row is loaded and when no row matches, and in the latter case mComprobante is
    ''' left untouched. Exceptions, such as a non-numeric id or a DBNull in a converted column, are
    ''' reported through PROCESAR_ERROR and give False.
    ''' </summary>
    Public Function DEVOLUCION_INFO_COMPROBANTE(ByVal IdComprobante As String, ByVal EsVenta As Boolean) As Boolean
        Dim linea As String
        Dim Conexion As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim ds As New DataSet
        Dim Operacion As String

        Try


            'Cargo el detalle del comprobante
            Operacion = "Select * from [VISTA CP] where ID_CP=@IdCp"
            Dim daDetalleComprobante As New SqlDataAdapter(Operacion, Conexion)
            ' SqlDataAdapter.Fill opens and closes Conexion by itself, so the connection is never
            ' opened explicitly here.
            daDetalleComprobante.SelectCommand.Parameters.AddWithValue("@IdCp", CLng(IdComprobante))
            daDetalleComprobante.Fill(ds)

            Dim dt As DataTable = ds.Tables(0)
            Dim i As Long

            'Si encuentra el detalle del comprobante
            If dt.Rows.Count = 1 Then

                ' Letra is stored first because the voucher code, the exempt aliquot and the
                ' writers' exempt column all depend on it.
                mComprobante.Letra = dt.Rows(0).Item("LETRA")

                'Determino Codigos de Cbtes para enviar en el archivo
                Select Case dt.Rows(0).Item("TC")
                    ' The view's TC and the letter pick the three-digit voucher code; for example,
                    ' TC "NC" with letter "B" gives "008". FCE, NDE and NCE map only letters A, B
                    ' and C, and any combination not listed assigns nothing, so CodComprobante
                    ' keeps the previous voucher's value.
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


                ' Fecha comes from FORMATO_FECHA and is parsed back with CDate by the writers, so
                ' that round trip must succeed for the date columns.
                mComprobante.Fecha = FORMATO_FECHA(CDate(dt.Rows(0).Item("FECHA")))
                mComprobante.Sucursal = USR_SQL.MASCARA_CEROS(dt.Rows(0).Item("TALONARIO").ToString, 5)
                ' Sucursal uses width 5 and NroComprobante width 20 through MASCARA_CEROS; these
                ' widths fix the positions of every later column in both voucher and aliquot
                ' lines.
                mComprobante.NroComprobante = USR_SQL.MASCARA_CEROS(dt.Rows(0).Item("NRO").ToString, 20)

                Dim Entidad As String
                Entidad = dt.Rows(0).Item("ENTIDAD").ToString
                If Len(Entidad) > 30 Then
                    Entidad = Entidad.Substring(0, 30)
                End If
                ' The name is cut to 30 characters and padded by Espacios to exactly 30, so the
                ' name column has a fixed width whatever the stored name's length.
                mComprobante.Entidad = Espacios(Entidad, 30)

                ' Hyphens are removed before shaping to width 20; the sales writer later tests
                ' CDbl of this value against zero to choose between CUIT and DNI.
                mComprobante.NroCuit = USR_SQL.MASCARA_CEROS(Replace(dt.Rows(0).Item("CUIT").ToString, "-", ""), 20)

                Dim Monto As Double = 0
                Dim Monto2 As Double = 0
                Dim Cotizacion As Double = 0

                'Neto
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("GRAVADO")) * 100))
                ' Amounts become whole cents: multiplied by 100, rounded with Math.Round's default
                ' round-half-to-even, then made positive. For example, GRAVADO -1234.567 gives
                ' -123456.7, which rounds to -123457 and is stored as 123457 at width 15, while
                ' 0.125 gives 12.5 and rounds to 12. Because of Math.Abs, credit notes carry
                ' positive amounts just like invoices.
                mComprobante.Neto = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'IVA
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA")) * 100))
                mComprobante.TotalIVA = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'TOTAL
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("TOTAL")) * 100))
                mComprobante.TotalComprobante = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'RETENIDO
                mComprobante.Retenido = USR_SQL.MASCARA_CEROS("0", 15)

                'EXENTO
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("EXENTO")) * 100))
                mComprobante.Exento = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'PERCEPCION IIBB
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IB")) * 100))
                mComprobante.PercepcionesIIBB = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)
                Monto2 = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IB_PCIA")) * 100))
                mComprobante.PercepcionesIIBBProvincial = USR_SQL.MASCARA_CEROS(Monto2.ToString, 15)
                ' The IIBB total adds the two perception amounts in cents, for example 150 and 275
                ' give 425; the writers emit only this total.
                mComprobante.TotalPercepcionesIIBB = USR_SQL.MASCARA_CEROS((Monto + Monto2).ToString, 15)

                mComprobante.FechaVencPago = FORMATO_FECHA(CDate(dt.Rows(0).Item("FECHA_VENC")))

                ' Dots are stripped from DNI before shaping to width 20; it is the identifier
                ' written with types 96 and 99.
                mComprobante.DNI = USR_SQL.MASCARA_CEROS(Replace(dt.Rows(0).Item("DNI").ToString, ".", ""), 20)

                '----------------------------------------------------------------------
                '----------------------------------------------------------------------

                'Consulto si es posible que tenga IVA por concepto
                'IVA 21
                mComprobante.CantAlicuotas = 0

                ' CantAlicuotas was reset to 0 just above, so each voucher counts only its own
                ' aliquot lines (0 to 4). Each non-zero rate column produces its own line
                ' immediately, so a voucher's aliquot lines are appended before its voucher line,
                ' and the code, point of sale and number set above must already be filled here.
                If CDbl(dt.Rows(0).Item("IVA21")) <> 0 Then
                    ' The tax is rounded to 2 decimals and stored as a string, and the net is that
                    ' tax divided by the rate and rounded to whole units. For example, IVA21
                    ' 105.50 gives 105.5 / 0.21 = 502.38, stored as 502, so the net later written
                    ' as cents always ends in 00.
                    mComprobante.AlicuotaIVA = "0005"
                    'ImporteAlicuotaIVA
                    mComprobante.ImporteAlicuotaIVA = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA21")), 2))
                    'ImporteNetoAlicuotaIVA
                    mComprobante.ImporteNetoAlicuotaIVA = Math.Abs(Math.Round(mComprobante.ImporteAlicuotaIVA / 0.21))

                    ' The writer's Boolean result is ignored: a failed aliquot write is only
                    ' reported by PROCESAR_ERROR, and the count below is still incremented.
                    If EsVenta = True Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If

                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1

                End If

                'IVA 27
                If CDbl(dt.Rows(0).Item("IVA27")) <> 0 Then
                    ' Same steps for the 27% column with code 0006; for example, IVA27 270 gives a
                    ' net of 270 / 0.27 = 1000.
                    mComprobante.AlicuotaIVA = "0006"
                    'ImporteAlicuotaIVA
                    mComprobante.ImporteAlicuotaIVA = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA27")), 2))
                    'ImporteNetoAlicuotaIVA
                    mComprobante.ImporteNetoAlicuotaIVA = Math.Abs(Math.Round(mComprobante.ImporteAlicuotaIVA / 0.27))

                    If EsVenta = True Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If

                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1

                End If

                'IVA 10,5
                If CDbl(dt.Rows(0).Item("IVA105")) <> 0 Then
                    ' Same steps for the 10.5% column with code 0004; for example, IVA105 52.50
                    ' gives a net of 52.5 / 0.105 = 500.
                    mComprobante.AlicuotaIVA = "0004"
                    'ImporteAlicuotaIVA
                    mComprobante.ImporteAlicuotaIVA = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IVA105")), 2))
                    'ImporteNetoAlicuotaIVA
                    mComprobante.ImporteNetoAlicuotaIVA = Math.Abs(Math.Round(mComprobante.ImporteAlicuotaIVA / 0.105))

                    If EsVenta = True Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If

                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1

                End If

                'Alicuota exenta, salvo en factura C
                If CDbl(mComprobante.Exento) / 100 > 0 And mComprobante.Letra <> "C" Then

                    ' Exento holds cents as a string, so CDbl(...) / 100 > 0 detects any exempt
                    ' amount. When one exists and the letter is not C, one extra line with code
                    ' 0003 and zero net and tax is written and counted.
                    mComprobante.AlicuotaIVA = "0003"
                    mComprobante.ImporteAlicuotaIVA = 0

                    mComprobante.ImporteNetoAlicuotaIVA = 0

                    If EsVenta = True Then
                        REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS()
                    Else
                        REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS()
                    End If

                    mComprobante.CantAlicuotas = mComprobante.CantAlicuotas + 1

                End If

                'IMPUESTOS INTERNOS
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("IMP_INT")) * 100))
                ' Internal taxes use the same cents conversion and are written by both voucher
                ' writers; PercepcionesIVA below is written only in the purchase line.
                mComprobante.ImpuestosInternos = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'PERCEPCIONES IVA
                Monto = Math.Abs(Math.Round(CDbl(dt.Rows(0).Item("PER_IVA")) * 100))
                mComprobante.PercepcionesIVA = USR_SQL.MASCARA_CEROS(Monto.ToString, 15)

                'COTIZACION
                Cotizacion = CDbl(dt.Rows(0).Item("COT_MONEDA"))
                ' The rate is split into an integer part at width 4 and a fraction in millionths
                ' at width 6. COT_MONEDA 1234.5678 gives Int 1234 and a fraction of about 0.5678,
                ' which times 1000000 rounds to 567800, so TipoCambio is "1234" joined with
                ' "567800"; the rounding absorbs the binary error of the subtraction.
                mComprobante.TipoCambio = USR_SQL.MASCARA_CEROS(Int(Cotizacion).ToString, 4) & USR_SQL.MASCARA_CEROS(Math.Round((Cotizacion - Int(Cotizacion)) * 1000000).ToString, 6)

                'Tipo de moneda
                Select Case dt.Rows(0).Item("NOMBRE").ToString
                    Case "1-Pesos"
                        mComprobante.CodMoneda = "PES"
                    Case "2-Dólares"
                        mComprobante.CodMoneda = "DOL"
                    Case "3-Euros"
                        mComprobante.CodMoneda = "060"
                    Case Else
                        mComprobante.CodMoneda = "???"
                End Select

            ElseIf dt.Rows.Count > 1 Then

                ' More than one row for the id executes Stop, which breaks into an attached
                ' debugger; on that path no field of mComprobante is assigned.
                Stop

            End If


            dt = Nothing
            ds = Nothing
            daDetalleComprobante = Nothing

            Conexion.Close()
            Conexion = Nothing

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_INFO_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appends one header line to the file currently named by fic, so fic must be set beforehand;
    ''' GENERAR_LIBRO_IVA_DIGITAL does not call this method. The line holds the company CUIT without
    ''' hyphens at width 11, year and month from the report form's text boxes at widths 4 and 2,
    ''' sequence 00, the flags N, N and a space, then a zero filler. Errors are reported and give
    ''' False.
    ''' </summary>
    Public Function REGISTRAR_CABEZERA() As Boolean

        Try
            Dim linea As String
            linea = ""

            'INICIO CABEZERA
            '^********************************************************

            'C.U.I.T. Empresa
            linea = linea & MASCARA_CEROS(Replace(USR_VariablesGlobalesProyecto.msCuitEmpresa, "-", ""), 11)
            'Periodo
            linea = linea & MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtAño.Text, 4) & MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtMes.Text, 2)
            'Secuencia
            linea = linea & "00"
            'Operación (S -> Sin Mvtos.)
            linea = linea & "N"
            'Corrección (S -> Con Modificaciones en períodos anteriores)
            linea = linea & "N"
            'Procesos Especiales
            linea = linea & " "
            'FILLER
            linea = linea & "000000000000000000000000000000000000000000000000000000000000"

            'FIN CABEZERA
            '=========================================================

            'Creación del archivo
            Dim sw As New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            ' Appended with Windows-1252 encoding, as every output of this module is.
            sw.WriteLine(linea)
            sw.Close()

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("REGISTRAR_CABEZERA", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes one sales voucher line. Currency and exchange rate are written as fixed PES and
    ''' 0001000000 (1.000000 in the 4+6 digit layout), whatever the voucher's currency. A voucher
    ''' that fails to load returns False.
    ''' </summary>
    Public Function REGISTRAR_VENTAS_COMPROBANTES(ByVal IdComprobante As String) As Boolean

        Try
            Dim linea As String
            linea = ""

            ' By the time this returns, mComprobante holds the voucher and its aliquot lines are
            ' already in the sales aliquot file.
            If Not DEVOLUCION_INFO_COMPROBANTE(IdComprobante, True) Then Return False

            '*************************************************
            'VENTAS CABECERA
            '*************************************************

            'Fecha (aaaammdd)
            linea = linea & CDate(mComprobante.Fecha).ToString("yyyy")
            ' The three parts concatenate to an eight-digit yyyyMMdd date.
            linea = linea & CDate(mComprobante.Fecha).ToString("MM")
            linea = linea & CDate(mComprobante.Fecha).ToString("dd")

            'Tipo Cbte.
            linea = linea & mComprobante.CodComprobante
            'Punto de Venta
            linea = linea & mComprobante.Sucursal

            'Numero de Cbte
            linea = linea & mComprobante.NroComprobante
            ' The number is written a second time, so two consecutive 20-wide columns carry the
            ' same value.
            linea = linea & mComprobante.NroComprobante

            'Select case por codigo de comprobante para poder determinar cual tipo de identificador enviar,
            'si cuit o identificador
            Select Case mComprobante.CodComprobante
                ' For these codes the buyer identifier depends on the total. TotalComprobante is
                ' in cents, so "000000000150000" is 1500 and reaches the 1000 limit. At or above
                ' the limit, a non-zero CUIT gives type 80 with the CUIT and a zero CUIT gives 96
                ' with the DNI; below it, type 99 with the DNI is written. Every other code gets
                ' 80 with the CUIT.
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    If (CDbl(mComprobante.TotalComprobante) / 100) >= 1000 Then
                        'Codigo de documento del Comprador
                        If (CDbl(mComprobante.NroCuit) <> 0) Then
                            linea = linea & "80"
                            'Numero de Identificacion del Comprador
                            linea = linea & mComprobante.NroCuit
                        Else
                            'NRO DNI CUANDO NO HAY CUIT
                            linea = linea & "96"
                            linea = linea & mComprobante.DNI
                        End If
                    Else
                        'Funcion de recupero del DNI CUANDO EL IMPORTE ES MENOR
                        linea = linea & "99"
                        linea = linea & mComprobante.DNI
                    End If
                Case Else
                    'Codigo de documento del Comprador
                    linea = linea & "80"
                    'Numero de Identificacion del Comprador
                    linea = linea & mComprobante.NroCuit
            End Select

            'Apellido y Nombre o Razón Social
            linea = linea & mComprobante.Entidad

            'Importe total de la operación
            linea = linea & mComprobante.TotalComprobante

            'Importe total de conceptos que no integran el precio neta
            linea = linea & "000000000000000"

            'Percepción a no categorizados
            linea = linea & "000000000000000"

            'Importe de operaciones exentas
            If mComprobante.Letra = "C" Then
                linea = linea & "000000000000000"
            Else
                ' Letter C writes zero in the exempt column even when Exento is non-zero, matching
                ' the skipped 0003 aliquot for that letter.
                linea = linea & mComprobante.Exento
            End If
            'Importe de percepciones o pagos a cuenta de impuestos nacionales 
            linea = linea & "000000000000000"

            'Importe de percepciones de Ingresos Brutos
            linea = linea & mComprobante.TotalPercepcionesIIBB

            'Importe de percepciones de Impuestos Municipales
            linea = linea & "000000000000000"

            'Importe de impuestos internos
            linea = linea & mComprobante.ImpuestosInternos

            'Código de Moneda
            linea = linea & "PES"

            'Tipo de Cambio
            linea = linea & "0001000000"

            'Cantidad de Alícuotas de IVA
            linea = linea & mComprobante.CantAlicuotas.ToString

            'Código de Operación
            If (CDbl(mComprobante.Exento) / 100) > 0 Then
                ' The operation code is E whenever Exento is above zero, tested on mComprobante
                ' without regard to the letter.
                linea = linea & "E"
            Else
                linea = linea & " "
            End If

            'Otros Tributos
            linea = linea & "00000000000000000000000"

            'FIN VENTAS CABECERA
            '*************************************************

            'Creación del archivo de Ventas de Comprobantes
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodoLocal & USR_SQL.MASCARA_CEROS(MesPeriodoLocal, 2) & "\LIBRO_IVA_DIGITAL_VENTAS_CBTE_" & RPT_LibroIvaDigitalRG4597.txtAño.Text & USR_SQL.MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtMes.Text, 2) & ".TXT"
            ' The folder comes from the period kept by GENERAR_LIBRO_IVA_DIGITAL and the file name
            ' from the report form's text boxes; the file is opened for append and closed after
            ' this one line.
            Dim sw As New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            sw.WriteLine(linea)
            sw.Close()

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("REGISTRAR_VENTAS_COMPROBANTES", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appends one line for the rate currently held in mComprobante: voucher code, point of sale
    ''' and number, then net and tax times 100 at width 15 around the four-character rate code. For
    ''' example, a stored tax "105.5" becomes 10550. It reads only fields set by
    ''' DEVOLUCION_INFO_COMPROBANTE, which calls it once per applicable rate. Errors are reported
    ''' and give False.
    ''' </summary>
    Public Function REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS() As Boolean

        Try
            Dim linea As String

            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodoLocal & USR_SQL.MASCARA_CEROS(MesPeriodoLocal, 2) & "\LIBRO_IVA_DIGITAL_VENTAS_ALICUOTAS_" & RPT_LibroIvaDigitalRG4597.txtAño.Text & USR_SQL.MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtMes.Text, 2) & ".TXT"

            linea = ""

            'VENTAS ALICUOTAS
            '*************************************************

            'Tipo Cbte.
            linea = linea & mComprobante.CodComprobante
            'Punto de Venta
            linea = linea & mComprobante.Sucursal
            'Numero de Cbte
            linea = linea & mComprobante.NroComprobante

            'Importe Neto Gravado
            linea = linea & MASCARA_CEROS(CDbl(mComprobante.ImporteNetoAlicuotaIVA) * 100, 15)
            'Alicuota de IVA
            linea = linea & mComprobante.AlicuotaIVA
            'Impuesto Liquidado
            linea = linea & MASCARA_CEROS(CDbl(mComprobante.ImporteAlicuotaIVA) * 100, 15)

            'FIN VENTAS DETALLE
            '*************************************************

            'Creación del archivo de Ventas de Detalle
            Dim sw As New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            ' Each call appends and closes, so the lines of one voucher stay in rate order: 21%,
            ' 27%, 10.5%, then exempt.
            sw.WriteLine(linea)
            sw.Close()

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("REGISTRAR_VENTAS_COMPROBANTES_ALICUOTAS", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds the purchase voucher line after DEVOLUCION_INFO_COMPROBANTE has loaded the voucher
    ''' with EsVenta False, which also appends the purchase aliquot lines first. Unlike the sales
    ''' line, the number appears once and is followed by a 16-space import dispatch column, and the
    ''' currency and exchange rate come from the voucher. A failed load or any error gives False.
    ''' </summary>
    Public Function REGISTRAR_COMPRAS_COMPROBANTES(ByVal IdComprobante As String) As Boolean

        Try
            Dim linea As String
            linea = ""

            If Not DEVOLUCION_INFO_COMPROBANTE(IdComprobante, False) Then Return False

            '*************************************************
            'COMPRAS CABECERA
            '*************************************************
            'Fecha (aaaammdd)
            linea = linea & CDate(mComprobante.Fecha).ToString("yyyy")
            linea = linea & CDate(mComprobante.Fecha).ToString("MM")
            linea = linea & CDate(mComprobante.Fecha).ToString("dd")

            'Tipo Cbte.
            linea = linea & mComprobante.CodComprobante
            'Punto de Venta
            linea = linea & mComprobante.Sucursal
            'Numero de Cbte
            linea = linea & mComprobante.NroComprobante

            'Despacho de importacion
            linea = linea & "                "

            'Select case por codigo de comprobante para poder determinar cual tipo de identificador enviar,
            'si cuit o identificador
            Select Case mComprobante.CodComprobante
                ' Both branches write the same 96 with the DNI, so for these codes the total never
                ' changes the output; all other codes get 80 with the CUIT.
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    If (CDbl(mComprobante.TotalComprobante) / 100) >= 1000 Then
                        'NRO DNI CUANDO TIENE MAS DE 1000$ O NO DETECTA NINGUN IDENTIFICADOR ACEPTABLE
                        linea = linea & "96"
                        linea = linea & mComprobante.DNI
                    Else
                        'NRO DNI CUANDO TIENE MAS DE 1000$ O NO DETECTA NINGUN IDENTIFICADOR ACEPTABLE
                        linea = linea & "96"
                        linea = linea & mComprobante.DNI
                    End If
                Case Else
                    'Codigo de documento del Comprador
                    linea = linea & "80"
                    'Numero de Identificacion del Comprador
                    linea = linea & mComprobante.NroCuit
            End Select

            'Apellido y Nombre o Razón Social
            linea = linea & mComprobante.Entidad

            'Importe total de la operación - TOTAL
            linea = linea & mComprobante.TotalComprobante

            'Importe total de conceptos que no integran el precio neta
            linea = linea & "000000000000000"

            ' Letter C writes zero for the exempt amount, as in the sales line.
            If mComprobante.Letra = "C" Then
                linea = linea & "000000000000000"
            Else
                linea = linea & mComprobante.Exento
            End If

            'IVA
            linea = linea & mComprobante.PercepcionesIVA 'INCLUIDO

            'Importe de percepciones o pagos a cuenta de impuestos nacionales 
            linea = linea & "000000000000000" 'INCLUIDO

            'Importe de percepciones de Ingresos Brutos
            linea = linea & mComprobante.TotalPercepcionesIIBB

            'Importe de percepciones de Impuestos Municipales
            linea = linea & "000000000000000"

            'Importe de impuestos internos
            linea = linea & mComprobante.ImpuestosInternos 'INCLUIDO

            'Código de Moneda
            linea = linea & mComprobante.CodMoneda

            'Tipo de Cambio
            linea = linea & mComprobante.TipoCambio

            'Cantidad de Alícuotas de IVA
            linea = linea & mComprobante.CantAlicuotas.ToString

            'Código de Operación
            If (CDbl(mComprobante.Exento) / 100) > 0 Then
                linea = linea & "E"
            Else
                linea = linea & " "
            End If

            'Importe del Crédito Fiscal Computable
            linea = linea & mComprobante.TotalIVA

            'Otros Tributos
            linea = linea & "00000000000000000000000000" & "                              " & "000000000000000"


            'FIN COMPRAS CABECERA
            '*************************************************

            'Creación del archivo de Compras de Comprobantes
            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodoLocal & USR_SQL.MASCARA_CEROS(MesPeriodoLocal, 2) & "\LIBRO_IVA_DIGITAL_COMPRAS_CBTE_" & RPT_LibroIvaDigitalRG4597.txtAño.Text & USR_SQL.MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtMes.Text, 2) & ".TXT"
            ' The line ends with the voucher's full TotalIVA as the computable credit column and a
            ' fixed block of zeros, 30 spaces and zeros. It is appended to the COMPRAS_CBTE file
            ' under the same path rule as the sales writer.
            Dim sw As New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            sw.WriteLine(linea)
            sw.Close()

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("REGISTRAR_COMPRAS_COMPROBANTES", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appends one purchase aliquot line for the rate currently in mComprobante. Unlike the sales
    ''' aliquot line, it carries the identifier type and number between the voucher number and the
    ''' amounts, chosen with the same code list as the purchase voucher line.
    ''' </summary>
    Public Function REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS() As Boolean

        Try
            Dim linea As String

            fic = USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & AñoPeriodoLocal & USR_SQL.MASCARA_CEROS(MesPeriodoLocal, 2) & "\LIBRO_IVA_DIGITAL_COMPRAS_ALICUOTAS_" & RPT_LibroIvaDigitalRG4597.txtAño.Text & USR_SQL.MASCARA_CEROS(RPT_LibroIvaDigitalRG4597.txtMes.Text, 2) & ".TXT"

            linea = ""

            'COMPRAS ALICUOTAS
            '*************************************************

            'Tipo Cbte.
            linea = linea & mComprobante.CodComprobante
            'Punto de Venta
            linea = linea & mComprobante.Sucursal
            'Numero de Cbte
            linea = linea & mComprobante.NroComprobante

            'Select case por codigo de comprobante para poder determinar cual tipo de identificador enviar,
            'si cuit o identificador
            Select Case mComprobante.CodComprobante
                Case "006", "007", "008", "009", "010", "035", "040", "061", "082", "206", "207", "208"
                    ' TotalComprobante is a cents string compared with a number, but both branches
                    ' write 96 with the DNI, so the comparison does not change the line.
                    If mComprobante.TotalComprobante >= 1000 Then
                        'NRO DNI CUANDO TIENE MAS DE 1000$ O NO DETECTA NINGUN IDENTIFICADOR ACEPTABLE
                        linea = linea & "96"
                        linea = linea & mComprobante.DNI
                    Else
                        'NRO DNI CUANDO TIENE MAS DE 1000$ O NO DETECTA NINGUN IDENTIFICADOR ACEPTABLE
                        linea = linea & "96"
                        linea = linea & mComprobante.DNI
                    End If
                Case Else
                    'Codigo de documento del Comprador
                    linea = linea & "80"
                    'Numero de Identificacion del Comprador
                    linea = linea & mComprobante.NroCuit
            End Select

            'Importe Neto Gravado
            linea = linea & MASCARA_CEROS(CDbl(mComprobante.ImporteNetoAlicuotaIVA) * 100, 15)
            'Alicuota de IVA
            linea = linea & mComprobante.AlicuotaIVA
            'Impuesto Liquidado
            linea = linea & MASCARA_CEROS(CDbl(mComprobante.ImporteAlicuotaIVA) * 100, 15)

            'FIN COMPRAS DETALLE
            '*************************************************

            'Creación del archivo de Compras de Detalle
            Dim sw As New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            sw.WriteLine(linea)
            sw.Close()

            Return True

        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("REGISTRAR_COMPRAS_COMPROBANTES_ALICUOTAS", Err.Number, Err.Description, True, False)
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Holds one voucher as strings already shaped for the output columns, plus the per-rate fields
    ''' that DEVOLUCION_INFO_COMPROBANTE overwrites before each aliquot write. Amount fields hold
    ''' positive whole cents, while ImporteNetoAlicuotaIVA and ImporteAlicuotaIVA keep plain numbers
    ''' as strings that the aliquot writers convert with CDbl and multiply by 100.
    ''' </summary>
    Public Structure Comprobante
        '------------------
        'CAMPOS DE CABECERA
        '------------------
        Public Fecha As String
        Public Sucursal As String
        ''' <summary>
        ''' Three-digit code derived from TC and Letra; the writers also match it against their code
        ''' list to choose the identifier type.
        ''' </summary>
        Public CodComprobante As String
        Public NroComprobante As String
        Public Entidad As String
        Public NroCuit As String
        Public Neto As String
        Public TotalIVA As String
        ''' <summary>
        ''' Cents as a string, so the sales writer divides by 100 before testing the 1000 limit.
        ''' </summary>
        Public TotalComprobante As String
        Public Retenido As String
        Public Letra As String
        ''' <summary>
        ''' Rate code of the aliquot line being written: 0005, 0006, 0004 or 0003 for exempt.
        ''' </summary>
        Public AlicuotaIVA As String
        Public Exento As String
        Public PercepcionesIIBB As String
        Public PercepcionesIIBBProvincial As String
        Public TotalPercepcionesIIBB As String
        Public FechaVencPago As String
        Public DNI As String
        'Valor seteado variable para el control del armado de la alicuota de IVA
        Public CantAlicuotas As Integer

        '---------------------
        'CAMPOS DE ALICUOTAS
        '---------------------
        Public ImporteNetoAlicuotaIVA As String
        Public ImporteAlicuotaIVA As String

        ''' <summary>
        ''' PES, DOL, 060 or ??? from the NOMBRE column; written only in purchase lines.
        ''' </summary>
        Public CodMoneda As String
        ''' <summary>
        ''' Integer part at width 4 joined with millionths at width 6, as built in
        ''' DEVOLUCION_INFO_COMPROBANTE.
        ''' </summary>
        Public TipoCambio As String
        Public ImpuestosInternos As String
        Public PercepcionesIVA As String

    End Structure

End Module
