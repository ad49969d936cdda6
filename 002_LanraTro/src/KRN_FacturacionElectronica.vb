' Drives the electronic-invoice cycle against AFIP through the LANDELIX.BIWSFEV1 client. It finds
' the next voucher number, loads the invoice, associated vouchers, optional fields, IVA lines and
' tributes into the client, asks for the CAE and then queries the voucher back to confirm what was
' granted. INICIAR_FE must run first, because it creates the shared module-level wsfev1 and fills
' URLWSAA and URLWSW, which the logins and requests here read. On the main path GENERAR_CAE calls
' OBTENER_NUMERACION_FE, which sets TipoComp through SETEAR_TIPO_COMPROBANTE, logs in through
' LOGIN_CE and sets feNro; it then calls AUTORIZAR_FE, which confirms the result with
' CONSULTAR_CAE3. Details travel back in module fields next to the Boolean results: StatusFE,
' ErrorFE, feCAE and feVencimientoCAE, plus their Control twins for the checking functions.
Option Explicit On
Imports System.Management
Imports System.Windows
Imports System.Windows.Forms
Imports LanraTro.SIS_FuncionesGenerales
Imports FEAFIPLib
Imports NUnrar
Imports System.IO

Module KRN_FacturacionElectronica

#Region "PROCESO Y APROBACION NUMERACION AFIP"
    ''' <summary>
    ''' When True, INICIAR_FE selects the client's non-production mode. OBTENER_NUMERACION_FE,
    ''' AUTORIZAR_CAE and PROXIMA_NUMERACION_FE also replace the configured CUIT with the fixed
    ''' number written in them.
    ''' </summary>
    Public ModoPruebas As Boolean = False              'PONER EN FALSE PARA MODO DE PRODUCCION'

    ''' <summary>
    ''' Written only by the checking functions: CONSULTAR_CAE4 writes all four, while
    ''' CONFIRMAR_CMP_AFIP and VER_CMP_AFIP_INGRESADO write StatusFEControl and ErrorFEControl.
    ''' ErrorFEControl is 'Error' after a failure and empty after a successful check.
    ''' </summary>
    Public feCAEControl As String
    Public feVencimientoCAEControl As String
    Public StatusFEControl As String
    Public ErrorFEControl As String

    Public FacturacionElectronica As Boolean
    ''' <summary>
    ''' feCAE and feVencimientoCAE hold the CAE and its expiry, as yyyyMMdd text, from the last
    ''' accepted authorization. AUTORIZAR_FE blanks them before each attempt and sets them on
    ''' acceptance. CONSULTAR_CAE3 compares against them and blanks them on a mismatch, and
    ''' CONSULTAR_CAE2 overwrites them with whatever a query returns.
    ''' </summary>
    Public feCAE As String
    Public feVencimientoCAE As String
    ''' <summary>
    ''' Numeric voucher type set by SETEAR_TIPO_COMPROBANTE (0 for an unknown code) and read later
    ''' by OBTENER_NUMERACION_FE, AUTORIZAR_FE and GENERAR_QR. The mapping call must therefore come
    ''' before any of them for the same voucher.
    ''' </summary>
    Dim TipoComp As Integer

    ''' <summary>
    ''' Number of the voucher being issued: OBTENER_NUMERACION_FE sets it to the last number the
    ''' service reports plus one. GENERAR_CAE, AUTORIZAR_CAE and the CONSULTAR_CAE3 check inside
    ''' AUTORIZAR_FE all read it. AUTORIZAR_CAE never sets it, so it uses whatever the last
    ''' numbering call left.
    ''' </summary>
    Public feNro As Double
    ''' <summary>
    ''' Certificate and key paths last read from config.ini by LOGIN_CE; the other functions that
    ''' log in read the same keys into local variables instead.
    ''' </summary>
    Public feCRT, feKEY As String

    ''' <summary>
    ''' Shared client. INICIAR_FE, REGISTRAR_CAEA and Command1_Click replace it with a new object,
    ''' and CERRAR_FE sets it to Nothing, so each replacement drops the login and request data held
    ''' by the previous instance.
    ''' </summary>
    Public wsfev1 As LANDELIX.BIWSFEV1
    Public wsPadron As wsPadron

    ''' <summary>
    ''' StatusFE usually carries readable text and ErrorFE a short flag, but not uniformly:
    ''' GENERAR_CAE puts 'Aprobado' in ErrorFE, while AUTORIZAR_CAE puts it in StatusFE. LOGIN_CE
    ''' and several callers blank both on entry, so read them right after the call of interest.
    ''' </summary>
    Public StatusFE As String
    Public ErrorFE As String

    ''' <summary>
    ''' Filled by DEVOLUCION_DETALLE_CP from the single matching row of [VISTA CP].
    ''' </summary>
    Public mCpFE As CpFE
    ''' <summary>
    ''' Text copy of feNro after a successful OBTENER_NUMERACION_FE, or '0' after an exception
    ''' there.
    ''' </summary>
    Public ProxNroFE As String

    ''' <summary>
    ''' Filled by CONFIRMAR_CMP_AFIP with the voucher as the service reports it, for comparison with
    ''' the local record.
    ''' </summary>
    Public mCpFeAFIP As CpFeAFIP
    ''' <summary>
    ''' Authentication and invoicing service addresses, copied from the client by INICIAR_FE; they
    ''' stay empty until that runs.
    ''' </summary>
    Public URLWSAA, URLWSW As String

    ''' <summary>
    ''' Each call builds a new client, so whatever the previous instance held (login, loaded
    ''' invoice) is dropped. CONSULTAR_CAE, CONSULTAR_CAE2, CONSULTAR_CAE3, CONSULTAR_CAE4,
    ''' PROXIMA_NUMERACION_FE, CONFIRMAR_CMP_AFIP and VER_CMP_AFIP_INGRESADO all call it on entry.
    ''' </summary>
    Public Sub INICIAR_FE()
        ' The addresses of the mode are LANDELIX's settings (the program's .config).
        wsfev1 = New LANDELIX.BIWSFEV1()
        ' The mode is set before the addresses are read on the next line, so URLWSAA and URLWSW
        ' match the mode chosen by ModoPruebas.
        wsfev1.ModoProduccion = Not ModoPruebas
        URLWSAA = wsfev1.URLWSAA : URLWSW = wsfev1.URL
    End Sub

    Public Sub CERRAR_FE()
        ' Errors are ignored so that every step still runs when a notice form is already disposed
        ' or wsfev1 is already Nothing. The client is reset before the reference is dropped.
        On Error Resume Next
        AvisoFE.Dispose()
        AvisoControlFE.Dispose()
        wsfev1.Reset()
        wsfev1 = Nothing
    End Sub

    ''' <summary>
    ''' Trial run that authorizes a fixed invoice through its own local client, using certificate
    ''' and key file names relative to the working directory rather than the config.ini paths. It
    ''' reads URLWSW and URLWSAA, so INICIAR_FE must have run first.
    ''' </summary>
    Public Sub PRUEBA_FE()
        Dim lan As String = ""

        'ESTA ES LA RUTINA DEL ENCABEZADO
        Dim UltNro As Double : Dim Nro As Integer
        Dim TipoCbte, TipoConceptoComprobante As Integer
        Dim FechaComprobante, Fecha As String
        Dim Cae, VencimientoCae As String
        Dim Resultado As String
        Dim Observaciones As String


        Cae = "" : VencimientoCae = "" : Observaciones = "" : UltNro = 0.0# : Nro = 10 : TipoCbte = 1 : Fecha = DateTime.Today.ToString("yyyyMMdd")

        Dim wsfev1 As New LANDELIX.BIWSFEV1()

        wsfev1.CUIT = 20220494463 : wsfev1.URL = URLWSW ' Establecemos la URL del web service

        ' Proceso de login
        If Not wsfev1.login("certificado.crt", "clave.key", URLWSAA) Then
            MsgBox(wsfev1.ErrorDesc)
            Exit Sub
        End If

        'datos del FACTURA
        If (Not wsfev1.RecuperaLastCMP(Nro, TipoCbte, UltNro)) Then
            MsgBox(wsfev1.ErrorDesc)
        End If
        UltNro = UltNro + 1

        'Objeto que contendrá la factura a autorizar
        wsfev1.Reset()

        ' Datos generales
        wsfev1.AgregaFactura(1, 80, 30707219072, UltNro, UltNro, Fecha, 121, 0, 100, 0, , , , "PES", 1) ' los campos CAE y su vencimiento se completaran al recibir la respuesta

        ' agregamos la info del iva a la factura : en este caso 100 neto + %21 de iva
        wsfev1.AgregaIVA(5, 100, 21)

        ' The request carries one invoice totalling 121: net 100 plus an IVA line of 21 on a base
        ' of 100 (id 5, 21%). Autorizar uses the same point of sale and type as the number query,
        ' so the number sent continues that sequence.
        If (Not wsfev1.Autorizar(Nro, TipoCbte)) Then
            MsgBox(wsfev1.ErrorDesc)
        Else
            ' Index 0 reads the first invoice of the request, which here is the only one;
            ' Resultado, Cae and VencimientoCae are filled by reference.
            wsfev1.AutorizarRespuesta(0, Cae, VencimientoCae, Resultado, Observaciones)
            If Resultado = "A" Then
                MsgBox("Felicitaciones! Si ve este mensaje instalo correctamente FEAFIP. CAE y Vencimiento: " + Cae + " " + VencimientoCae) : Exit Sub
            Else
                ' Resultado A=aceptado, R=rechazado, P=pendiente
                MsgBox(wsfev1.AutorizarRespuestaObs(0))
            End If
        End If
    End Sub

    '=====================================================================================================================
    'MANEJO FE ======================================================================
    Function LOGIN_CE(ByVal wsfev1 As LANDELIX.BIWSFEV1) As Boolean


        ' Certificate and key paths come from section FE of config.ini. An absent key yields '?',
        ' which is passed to login as is.
        With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
            feCRT = .GetString("FE", "PATHCRT", "?")
            feKEY = .GetString("FE", "PATHKEY", "?")
        End With

        ' Both fields are blanked here, so any status a caller set before logging in is lost. On
        ' failure ErrorFE receives the client's error description.
        StatusFE = "" : ErrorFE = ""

        LOGIN_CE = wsfev1.login(feCRT, feKEY, URLWSAA)
        If Not LOGIN_CE Then ErrorFE = wsfev1.ErrorDesc
    End Function

    ''' <summary>
    ''' Finds the next voucher number for a point of sale and a letter code such as 'FCB'. It leaves
    ''' the number in feNro and ProxNroFE and the numeric type in TipoComp. It works on the
    ''' module-level wsfev1 and leaves it logged in, which GENERAR_CAE relies on before loading the
    ''' invoice.
    ''' </summary>
    Function OBTENER_NUMERACION_FE(ByVal PtoVta As String, ByVal TipoComprobante As String) As Boolean
        Try
            'RECUPERAR EL ULTIMO COMPROBANTE SEGUN PUNTO DE VTA
            If Not SETEAR_TIPO_COMPROBANTE(TipoComprobante) Then OBTENER_NUMERACION_FE = False : Exit Function

            ' feNro is cleared so a failed query cannot return the previous voucher's number. The
            ' CUIT below comes from the system parameter with dashes removed, so '20-12345678-9'
            ' becomes 20123456789.
            feNro = 0

            'CUIT: Normalmente es 20123456789
            wsfev1.CUIT = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "") : If ModoPruebas Then wsfev1.CUIT = 20220494463
            wsfev1.URL = URLWSW ' Establecemos la URL del web service
            ' Pending window messages are processed, and the notice form is shown and painted,
            ' before the blocking login and query calls.
            Application.DoEvents()
            AvisoFE.Show() : AvisoFE.Refresh()


            If LOGIN_CE(wsfev1) Then
                If Not wsfev1.RecuperaLastCMP(PtoVta, TipoComp, feNro) Then
                    AvisoFE.Dispose()
                    AvisoControlFE.Dispose()
                    ErrorFE = wsfev1.ErrorDesc
                    OBTENER_NUMERACION_FE = False : Exit Function
                Else
                    ' RecuperaLastCMP wrote the last authorized number into feNro by reference.
                    ' For example, if the service reports 752 as the last voucher of that type on
                    ' the point of sale, feNro becomes 753 and ProxNroFE '753'.
                    feNro += 1
                End If

            Else
                ' LOGIN_CE has already put the reason for the failure in ErrorFE.
                AvisoFE.Dispose()
                AvisoControlFE.Dispose()
                OBTENER_NUMERACION_FE = False : Exit Function
            End If

            ProxNroFE = feNro.ToString

            AvisoFE.Dispose()
            OBTENER_NUMERACION_FE = True
        Catch ex As Exception
            ' Any exception ends with ProxNroFE '0' and ErrorFE 'Pendiente', which differs from
            ' the 'Error' results of the service paths.
            ProxNroFE = "0" : ErrorFE = "Pendiente"
            AvisoFE.Dispose() : AvisoControlFE.Dispose()
            OBTENER_NUMERACION_FE = False
        End Try
    End Function

    ''' <summary>
    ''' Sends the invoice already loaded into the client and, when it is accepted, confirms the
    ''' granted CAE by querying the voucher back. TipoComp and feNro must already hold the type and
    ''' number the invoice was built with, because both the request and the check use them.
    ''' </summary>
    Function AUTORIZAR_FE(ByVal wsfev1 As LANDELIX.BIWSFEV1, ByVal PtoVta As String, ByVal TipoComprobante As String) As Boolean
        Dim Resultado, Cae, VencimientoCae, Observaciones As String

        ' feCAE and feVencimientoCAE are blanked before sending, so a rejected or failed attempt
        ' never leaves the previous invoice's CAE in them.
        Observaciones = "" : Resultado = "" : Cae = "" : VencimientoCae = "" : feCAE = "" : feVencimientoCAE = ""


        Try

            AvisoFE.Show()
            AvisoFE.Refresh()
            Application.DoEvents()

            'PARA FACTURAS DE CREDITO ELECTRONICA
            Dim Esquema As String
            ' For FCEA and FCEB, the entity selected on ComprobantesItem decides optional field
            ' 27: ESQUEMAFCE '1' adds 'ADC', '2' adds 'SCA', and any other value adds nothing.
            ' This is added on top of the data GENERAR_CAE has already loaded, just before
            ' sending.
            Select Case TipoComprobante
                Case "FCEA", "FCEB"
                    Esquema = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ESQUEMAFCE", CType(ComprobantesItem.GridLookUpEditEntidades.EditValue, String), False)
                    Select Case Esquema
                        Case "1" : wsfev1.AgregaOpcional("27", "ADC")
                        Case "2" : wsfev1.AgregaOpcional("27", "SCA")
                    End Select
            End Select

            ' The type sent comes from TipoComp, not from the TipoComprobante text. A False return
            ' means the request failed as a whole; an answered request is judged by Resultado
            ' below.
            If (wsfev1.Autorizar(PtoVta, TipoComp)) Then        'enviar a AFIP

                wsfev1.AutorizarRespuesta(0, Cae, VencimientoCae, Resultado, Observaciones)

                If Resultado = "A" Then
                    feCAE = Cae
                    feVencimientoCAE = VencimientoCae

                    ' The voucher is queried back with the same type, number and CUIT, and
                    ' CONSULTAR_CAE3 returns True only when the service reports exactly feCAE and
                    ' feVencimientoCAE. It calls INICIAR_FE, so after this line the module-level
                    ' wsfev1 is a new object, while the parameter here still refers to the one
                    ' that carried the request.
                    If Not CONSULTAR_CAE3(TipoComp, feNro, Replace(PARAMETRO_SISTEMA("CUIT"), "-", ""), PtoVta) Then
                        ErrorFE = "Error" : StatusFE = "El CAE sugerido por el sistema no corresponde al otorgado por AFIP." : AvisoFE.Dispose() : AvisoControlFE.Dispose() : Return False
                    Else
                        ' The service returns the expiry as yyyyMMdd text. It is parsed with the
                        ' invariant culture and shown as dd/MM/yyyy, replacing the same text
                        ' CONSULTAR_CAE3 has already put in StatusFE.
                        StatusFE = "C.A.E. N° " & Cae & " - C.A.E. Vto. " & Date.ParseExact(VencimientoCae, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")

                    End If

                Else
                    AvisoFE.Dispose()
                    AvisoControlFE.Dispose()
                    ' A rejected or pending answer shows the service's observations for the first
                    ' invoice and leaves StatusFE and ErrorFE unchanged in this function.
                    MsgBox(wsfev1.AutorizarRespuestaObs(0)) : AvisoFE.Dispose()
                    Return False
                End If

            Else
                AvisoFE.Dispose()
                AvisoControlFE.Dispose()
                ErrorFE = "Error" : StatusFE = wsfev1.ErrorDesc
                Return False
            End If

            AvisoFE.Dispose()
        Catch
            ' Exceptions return False without setting StatusFE or ErrorFE; GENERAR_CAE and
            ' AUTORIZAR_CAE fill those on their own failure paths.
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            Err.Clear()
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Builds and sends one voucher from the ComprobantesItem form. It converts display values to
    ''' service codes, gets the next number, and loads the header, associated vouchers, FCE fields,
    ''' one IVA line per rate and the provincial perception before calling AUTORIZAR_FE. IVA bases
    ''' are recomputed from [CP ITEMS] for IdCP and from the module totals TotalIva105, TotalIva21
    ''' and TotalIvaComprobanteElectronico, so those must hold the current voucher's values. Returns
    ''' True only when the CAE was granted and confirmed.
    ''' </summary>
    Function GENERAR_CAE(ByVal PtoVta As String, TipoConceptoComprobante As String, TipoComprobante As String,
                        FechaComprobante As String, FechaVencimiento As String,
                        TasaIva As String, ImporteIva As Double, ImporteNeto As Double, ImporteTotal As Double, ImporteSubTotal As Double, ImporteExento As Double,
                        ImportePIB As Double, AlicuotaPIB As Double, Moneda As String, TipoDocumento As String, NroDocumento As String, IdCP As String) As Boolean

        Dim Id_TipoConceptoComprobante As Integer
        Dim Id_TipoDocumento As Integer
        Dim Id_TasaIva As Integer
        Dim ValorCambio As Double
        Dim TipoIva21, TipoIva105 As Double
        Dim TipoCompAsoc As Integer
        Dim TipoCompElec As Integer
        Dim Referencia, ReferenciaElec As String

        StatusFE = "" : ErrorFE = ""

        'CONVERSION MONEDAS
        Select Case Moneda
            ' 'PES' gets rate 1, which is the value AgregaFactura receives as the exchange rate.
            Case "PES" : ValorCambio = 1
            Case "DOL" : Stop : ValorCambio = 1
            Case Else : Stop
        End Select

        'CONVERSION FECHAS
        Dim Fecha As Date = CType(FechaComprobante, Date) : FechaComprobante = Fecha.ToString("yyyyMMdd")
        ' Both dates arrive as text in the current culture's date format and leave as yyyyMMdd,
        ' the form the service uses. Text that cannot be parsed throws, and nothing in this
        ' function catches it.
        Fecha = CType(FechaVencimiento, Date) : FechaVencimiento = Fecha.ToString("yyyyMMdd")

        'CONVERSION CONCEPTO
        Select Case TipoComprobante
            Case "FCB", "NCB", "NDB", "FCEB", "NCEB", "NDEB"
                ' For B vouchers the net amount is derived. For example, ImporteTotal 121,
                ' ImporteExento 0 and TotalIvaComprobanteElectronico 21 give ImporteNeto 100.
                ' Other types keep the ImporteNeto passed in.
                ImporteNeto = Math.Round(ImporteTotal - ImporteExento - TotalIvaComprobanteElectronico, 2)
        End Select

        'CONVERSION TASA DIVA
        Select Case TasaIva
            ' Maps the rate to the service's IVA id: 0 gives 3, 10.5 gives 4, 21 gives 5, 27 gives
            ' 6, anything else gives 1. The same ids appear as the first argument of the AgregaIVA
            ' calls below.
            Case 0 : Id_TasaIva = 3
            Case 10.5 : Id_TasaIva = 4
            Case 21 : Id_TasaIva = 5
            Case 27 : Id_TasaIva = 6
            Case Else : Id_TasaIva = 1
        End Select

        'CONVERSION TIPO DOCUMENTO
        Select Case TipoDocumento
            ' Document type ids: CUIT 80, DNI 96, anything else 99. NroDocumento is later
            ' converted to Double, so it must be numeric text without dashes.
            Case "CUIT" : Id_TipoDocumento = 80
            Case "DNI" : Id_TipoDocumento = 96
            Case Else : Id_TipoDocumento = 99
        End Select

        '=====================================

        'CONVERSION TIPO DE CONCEPTO DEL COMPROBANTE
        Select Case TipoConceptoComprobante
            ' The concept is matched on the exact display text, accents included, and its id
            ' becomes the first argument of AgregaFactura.
            Case "Producto / Exportación definitiva de bienes" : Id_TipoConceptoComprobante = 1
            Case "Servicios" : Id_TipoConceptoComprobante = 2
            Case "Productos y Servicios" : Id_TipoConceptoComprobante = 3
            Case "Otro" : Id_TipoConceptoComprobante = 4
            Case Else : Stop
        End Select

        AvisoFE.Show()
        Application.DoEvents()

        ' Besides the number, OBTENER_NUMERACION_FE logs in and sets TipoComp and feNro. When it
        ' fails, ErrorFE already holds its reason.
        If OBTENER_NUMERACION_FE(PtoVta, TipoComprobante) Then
            AvisoFE.Dispose()

            ' Reset comes after the login and number query and before any Agrega call, the same
            ' order PRUEBA_FE uses, so the request contains only this voucher's data.
            wsfev1.Reset()  'resetear los datos del encabezado

            'en caso de ser anulado (automaticamente imprimir que pasaron los 10 dias)
            If EsEmisorFCE = True Then
                ' For an FCE issuer, FCE credit and debit notes are sent with an empty due date.
                If TipoComprobante = "NCEA" Or TipoComprobante = "NCEB" Or TipoComprobante = "NCEC" Or TipoComprobante = "NCEM" Or TipoComprobante = "NDEA" Or TipoComprobante = "NDEB" Or TipoComprobante = "NDEC" Or TipoComprobante = "NDEM" Then FechaVencimiento = ""
            End If

            ' feNro is both the first and the last number, so the request covers a single voucher.
            ' The voucher date is also sent as both service-period dates.
            wsfev1.AgregaFactura(Id_TipoConceptoComprobante, Id_TipoDocumento, CType(NroDocumento, Double), feNro, feNro, FechaComprobante, ImporteTotal, 0, ImporteNeto, ImporteExento, FechaComprobante, FechaComprobante, FechaVencimiento, Moneda, ValorCambio)


            'DATOS DE NC/ND
            If TipoComprobante = "NDA" Or TipoComprobante = "NDB" Or TipoComprobante = "NDC" Or TipoComprobante = "NDM" Or TipoComprobante = "NCA" Or TipoComprobante = "NCB" Or TipoComprobante = "NCC" Or TipoComprobante = "NCM" Then
                ' The form's letter picks the associated invoice type, using the same codes
                ' SETEAR_TIPO_COMPROBANTE gives FCA, FCB, FCC and FCM, and builds the local
                ' reference used to find that invoice. For example, letter 'B', talonario '0003'
                ' and number '00000125' give type 6 and 'FCC-B-0003-00000125'.
                Select Case ComprobantesItem.txtLETRA.Text
                    Case "A" : TipoCompAsoc = 1 : Referencia = "FCC-A-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                    Case "B" : TipoCompAsoc = 6 : Referencia = "FCC-B-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                    Case "C" : TipoCompAsoc = 11 : Referencia = "FCC-C-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                    Case "M" : TipoCompAsoc = 51 : Referencia = "FCC-M-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                    Case Else : Stop
                End Select

                ' The associated invoice's date is read from [CP] by that reference, with quotes
                ' doubled for the SQL literal. It is sent as yyyyMMdd along with the invoice's
                ' point of sale and number and the issuer's CUIT without dashes.
                Dim fechaCbteAsociado As String = Format(Convert.ToDateTime(FORMATO_FECHA(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,FECHA FROM [CP] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "FECHA"))), "yyyyMMdd")
                wsfev1.agregaCbteAsoc(TipoCompAsoc, CType(ComprobantesItem.txtTalonarioRef.Text, Integer), CType(ComprobantesItem.txtNumeroRef.Text, Integer), Replace(PARAMETRO_SISTEMA("CUIT"), "-", ""), fechaCbteAsociado)
            End If

            'PARA FACTURAS DE CREDITO ELECTRONICA
            If EsEmisorFCE Then

                'CBU DESDE EL SISTEMA
                If TipoComprobante = "FCEA" Or TipoComprobante = "FCEB" Or TipoComprobante = "FCEC" Then
                    ' FCE invoices carry the value of system parameter FCE_CBU as optional field
                    ' 2101.
                    wsfev1.AgregaOpcional("2101", PARAMETRO_SISTEMA("FCE_CBU"))
                End If

                'ya que es la parte relacionada por cuit que informo el emisor 
                'Recuerde: Discrepancia en comprobante electrónico - En los 10 días hábiles, cuyo comprobante está pendiente
                'de confirmación, el receptor podrá utilizar la opción "Discrepancia en comprobante electrónico" para informar si fue rechazada la factura electrónica. 

                'DATOS DE NCEA, NCEB, NCEC, NDEA, NDEB, NDEC
                'referencia= para nc = factura que le hace la NC
                If TipoComprobante = "NCEA" Or TipoComprobante = "NCEB" Or TipoComprobante = "NCEC" Or TipoComprobante = "NDEA" Or TipoComprobante = "NDEB" Or TipoComprobante = "NDEC" Then

                    Select Case ComprobantesItem.txtLETRA.Text
                        ' FCE notes link to FCE invoices (201, 206, 211), at the invoice's own
                        ' point of sale (txtTalonarioRef).
                        Case "A" : TipoCompElec = 201 : ReferenciaElec = "FCE-A-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                        Case "B" : TipoCompElec = 206 : ReferenciaElec = "FCE-B-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                        Case "C" : TipoCompElec = 211 : ReferenciaElec = "FCE-C-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
                        Case Else : Stop
                    End Select

                    Dim fechaCbteAsociado As String = Format(Convert.ToDateTime(FORMATO_FECHA(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,FECHA FROM [CP] where REFERENCIA='" & Replace(ReferenciaElec, "'", "''") & "'", "FECHA"))), "yyyyMMdd")
                    ' FCE notes link to the FCE invoice found by its 'FCE-' reference, in the same
                    ' way as ordinary notes above. Optional field 22 is then 'S' when the first
                    ' option of RadioGroupMotivoNC is selected and 'N' otherwise.
                    wsfev1.agregaCbteAsoc(TipoCompElec, CType(ComprobantesItem.txtTalonarioRef.Text, Integer), CType(ComprobantesItem.txtNumeroRef.Text, Integer), Replace(PARAMETRO_SISTEMA("CUIT"), "-", ""), fechaCbteAsociado)

                    'parametro obligatorio FCE
                    If ComprobantesItem.RadioGroupMotivoNC.SelectedIndex = 0 Then : wsfev1.AgregaOpcional("22", "S") : Else : wsfev1.AgregaOpcional("22", "N") : End If
                End If

            End If

            'SUMAR TOTALES DE IVA POR ALICUOTAS            
            Dim TotalItemIva As Double
            ' The 0% items are summed only to decide whether a 0% line is sent. If their
            ' IVA*CANTIDAD sum is nonzero, a line with id 3 goes out with zero base and zero
            ' amount.
            TotalItemIva = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IVA * CANTIDAD) from [CP ITEMS] where PORC_IVA=0 and ID_CP=" & IdCP), 2))
            If TotalItemIva > 0 Then
                'TIPO DE IVA DIFERENCIADO     
                wsfev1.AgregaIVA(3, 0, 0)
            End If

            ' For the 10.5% line with a discount in txtBonificacion, the base is derived from the
            ' module total: TotalIva105 10.50 / 0.105 gives 100.00. Without a discount, the base
            ' is the absolute sum of TOTAL over the 10.5% items, and the amount starts as
            ' TotalIva105.
            If TotalIva105 <> 0 Then


                If CType(ComprobantesItem.txtBonificacion.Text, Double) <> 0 Then
                    TipoIva105 = Math.Round(TotalIva105 / 0.105, 2)
                Else
                    TipoIva105 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where PORC_IVA=10.5 and ID_CP=" & IdCP), 2))
                    TotalItemIva = TotalIva105
                End If

                'TIPO DE IVA DIFERENCIADO     
                If ComprobantesItem.txtLETRA.Text = "B" Then
                Else
                    ' Letters other than B take the amount straight from TotalIva105, rounded; the
                    ' B branch is empty, so B keeps the value set above.
                    TotalItemIva = Math.Round(TotalIva105, 2)
                End If

                Select Case TipoComprobante
                    Case "FCB", "NCB", "NDB", "FCEB", "NCEB", "NDEB"
                        ' B types treat the base as IVA-inclusive: items totalling 110.50 give a
                        ' base of 110.50 / 1.105 = 100.00 and an amount of 100.00 * 0.105 = 10.50.
                        ' The line is added only when its amount is positive.
                        TipoIva105 = Math.Round(TipoIva105 / 1.105, 2)
                        TotalItemIva = Math.Round(TipoIva105 * 0.105, 2)
                End Select

                If TotalItemIva > 0 Then
                    wsfev1.AgregaIVA(4, TipoIva105, TotalItemIva)
                End If
            End If

            ' Same rules at 21%. An A voucher with a discount and TotalIva21 21.00 gives a base of
            ' 100.00. A B voucher whose 21% items total 121.00 gives a base of 100.00 and an
            ' amount of 21.00.
            If TotalIva21 <> 0 Then
                If CType(ComprobantesItem.txtBonificacion.Text, Double) <> 0 Then
                    TipoIva21 = Math.Round(TotalIva21 / 0.21, 2)
                Else
                    TipoIva21 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where PORC_IVA=21 and ID_CP=" & IdCP), 2))
                    TotalItemIva = TotalIva21
                End If

                If ComprobantesItem.txtLETRA.Text = "B" Then
                Else
                    TotalItemIva = Math.Round(TotalIva21, 2)
                End If

                Select Case TipoComprobante
                    Case "FCB", "NCB", "NDB", "FCEB", "NCEB", "NDEB"
                        TipoIva21 = Math.Round(TipoIva21 / 1.21, 2)
                        TotalItemIva = Math.Round(TipoIva21 * 0.21, 2)
                End Select

                If TotalItemIva > 0 Then
                    wsfev1.AgregaIVA(5, TipoIva21, TotalItemIva)
                End If
            End If

            ' The provincial perception is added as tribute 2, on the net amount, only when its
            ' rate is positive.
            If AlicuotaPIB > 0 Then wsfev1.AgregaTributo(2, "Percepción I.B. Pcia.", ImporteNeto, AlicuotaPIB, ImportePIB)

            ' On success StatusFE keeps the CAE text set by AUTORIZAR_FE, and ErrorFE becomes
            ' 'Aprobado'. On failure the client's error is shown, and StatusFE is overwritten with
            ' 'Rechazado', replacing the detail AUTORIZAR_FE stored.
            If AUTORIZAR_FE(wsfev1, PtoVta, TipoComprobante) Then
                ErrorFE = "Aprobado"
                Return True
            Else
                MsgBox(wsfev1.ErrorDesc)
                StatusFE = "Rechazado"
                ErrorFE = "Error"
                Return False
            End If
        Else
            AvisoControlFE.Dispose()
            AvisoFE.Dispose()
            Return False
        End If

    End Function

    'Consultar CAEA
    Function CONSULTAR_CAEA()


        ' Queries a CAEA using the fixed values assigned below and shows the answer or the error.
        ' It uses the module-level client without creating it and reads URLWSW and URLWSAA, so
        ' INICIAR_FE must have run first.
        wsfev1.CUIT = 20220494463 : wsfev1.URL = URLWSW ' Establecemos la URL del web service

        If wsfev1.login("certificado.crt", "clave.key", URLWSAA) Then
            Dim lan As String = ""
            'ESTA ES LA RUTINA DEL ENCABEZADO
            Dim Cae, Orden As String, quincena As Byte, PV As Integer, VtoCae, VtoInf As String, Err As String
            Cae = "" : PV = 201403 : quincena = 2 : VtoCae = "" : VtoInf = "" : Orden = "" : Err = ""

            ' Crear el objeto con info de facturas a registrar anticipadamente
            'Alternativa 1  CONSULTA DE CAEs DE UN PUNTO DE VENTA
            'Declaraciones como Integer, double o String. No fecha!.
            wsfev1.Reset()

            ' Consulta CAEA
            If (Not wsfev1.CAEAConsultar(PV, quincena, Cae, VtoCae, VtoInf, Orden, Err)) Then
                MsgBox(wsfev1.ErrorDesc)
            Else
                MsgBox(Cae)
            End If

        Else
            MsgBox(wsfev1.ErrorDesc)
        End If
    End Function

    'registrar caea
    Function REGISTRAR_CAEA()
        Dim lan As String = ""

        'ESTA ES LA RUTINA DEL ENCABEZADO
        Dim UltNro As Integer : Dim Nro As Integer
        Dim TipoCbte As Integer
        Dim Fecha As String
        Dim Cae, VencimientoCae As String
        Dim Observaciones As String


        Cae = "" : VencimientoCae = "" : Observaciones = "" : UltNro = 0 : Nro = 10 : Fecha = Format(Now(), "yyyyMMdd") : TipoCbte = 1
        'en caea no se informa TipoCbte

        'hay q iniciar
        wsfev1 = New LANDELIX.BIWSFEV1()

        ' The module-level client was replaced just above, so the object INICIAR_FE made is gone;
        ' the addresses still come from URLWSW and URLWSAA.
        wsfev1.CUIT = 20220494463 : wsfev1.URL = URLWSW ' Establecemos la URL del web service

        ' Proceso de login
        If wsfev1.login("certificado.crt", "clave.key", URLWSAA) Then


            'datos del FACTURA
            'en caea no existe este procedimiento--parece una alternativa
            If (Not wsfev1.RecuperaLastCMP(Nro, TipoCbte, UltNro)) Then
                MsgBox(wsfev1.ErrorDesc)
            Else

                UltNro = UltNro + 1

                ' Datos generales
                wsfev1.AgregaFactura(1, 80, 30707219072, UltNro, UltNro, Fecha, 121, 0, 100, 0, , , , "PES", 1)
                wsfev1.AgregaIVA(5, 100, 21)

                ' The invoice built above is sent through CAEAInformar rather than Autorizar, and
                ' the outcome is only shown in a message box.
                If (Not wsfev1.CAEAInformar(Nro, TipoCbte, "Label1.Text")) Then
                    MsgBox(wsfev1.ErrorDesc)
                Else
                    MsgBox("Felicitaciones! Si ve este mensaje instalo correctamente FEAFIP. CAE: Label1.Text")
                End If
            End If


        Else
            MsgBox(wsfev1.ErrorDesc)
        End If
    End Function
    '=====================================================================================================================
    '=====================================================================================================================
    Public Function DEVOLUCION_DETALLE_CP(IdCP As String) As Boolean
        ' Loads voucher IdCP from [VISTA CP] into mCpFE. Returns True when exactly one row
        ' matches, and False when none does or on any exception, after PROCESAR_ERROR reports it.
        StatusFE = "" : ErrorFE = ""

        Dim cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim mData As New DataSet
        Try
            Dim sql As String = "Select ID_CP,TALONARIO,TC,FECHA,FECHA_VENC,IVA,TI,GRAVADO,TOTAL,SUBTOTAL,EXENTO,PER_IB_PCIA,COND_IVA,CUIT,DNI,LETRA,NRO from [VISTA CP] where ID_CP=@IdCP"
            Dim myAdapter As New SqlClient.SqlDataAdapter(sql, cn)
            ' The id is passed as a command parameter rather than concatenated into the SQL. Fill
            ' opens and closes the connection itself when it finds it closed.
            myAdapter.SelectCommand.Parameters.AddWithValue("@IdCP", IdCP)
            myAdapter.Fill(mData)
            Dim tb As DataTable = mData.Tables(0)

            ' Values are copied with implicit conversion, so a NULL in a numeric column (DBNull)
            ' throws here and the Catch returns False. TI is assigned twice, and CoefPibProv is
            ' not filled.
            If tb.Rows.Count = 1 Then
                mCpFE.Talonario = MASCARA_CEROS(tb.Rows(0)("TALONARIO").ToString(), 4)
                mCpFE.Tc = tb.Rows(0)("TC").ToString()
                mCpFE.Fecha = tb.Rows(0)("FECHA")
                mCpFE.Vencimiento = tb.Rows(0)("FECHA_VENC")
                mCpFE.TI = tb.Rows(0)("TI")

                mCpFE.Iva = tb.Rows(0)("IVA")
                mCpFE.Gravado = tb.Rows(0)("GRAVADO")
                mCpFE.Total = tb.Rows(0)("TOTAL")
                mCpFE.Subtotal = tb.Rows(0)("SUBTOTAL")
                mCpFE.Exento = tb.Rows(0)("EXENTO")
                mCpFE.PibProv = tb.Rows(0)("PER_IB_PCIA")
                mCpFE.TI = tb.Rows(0)("TI")
                mCpFE.DNI = tb.Rows(0)("DNI")
                mCpFE.CondIva = tb.Rows(0)("COND_IVA")
                mCpFE.CUIT = tb.Rows(0)("CUIT")
                mCpFE.Letra = tb.Rows(0)("LETRA")
                mCpFE.NroComprobante = tb.Rows(0)("NRO")
            ElseIf tb.Rows.Count > 1 Then
                Stop
            Else
                Return False
            End If

            tb = Nothing : mData = Nothing : myAdapter = Nothing : cn.Close() : cn = Nothing

            DEVOLUCION_DETALLE_CP = True

        Catch
            PROCESAR_ERROR("DEVOLUCION_DETALLE_CP", Err.Number, Err.Description, True, False)
            Err.Clear() : DEVOLUCION_DETALLE_CP = False
        End Try
    End Function

    ''' <summary>
    ''' Authorizes a voucher whose amounts are passed in, sending a single IVA line for TasaIva
    ''' instead of the per-rate lines GENERAR_CAE builds. It does not query the next number, so
    ''' feNro must already hold it from an earlier OBTENER_NUMERACION_FE for the same point of sale
    ''' and type. SETEAR_TIPO_COMPROBANTE runs after the invoice is loaded and before AUTORIZAR_FE,
    ''' which reads TipoComp.
    ''' </summary>
    Function AUTORIZAR_CAE(ByVal PtoVta As String, TipoConceptoComprobante As String, TipoComprobante As String, FechaComprobante As String, FechaVencimiento As String,
                            TasaIva As String, ImporteIva As Double, ImporteNeto As Double, ImporteTotal As Double, ImporteSubTotal As Double, ImporteExento As Double,
                            ImportePIB As Double, AlicuotaPIB As Double, Moneda As String, Letra As String, NroComprobante As Double,
                            TipoDocumento As String, NroDocumento As String) As Boolean

        Dim Id_TipoConceptoComprobante As Integer
        Dim Id_TipoDocumento As Integer
        Dim Id_TasaIva As Integer
        Dim ValorCambio As Double


        StatusFE = "" : ErrorFE = ""

        Select Case TipoComprobante

            Case "FCB", "NCB", "NDB"

                TasaIva = 21
                ' B vouchers are treated as 21% with an IVA-inclusive total, and the passed
                ' TasaIva and ImporteIva are replaced. A total of 121 gives net 100 and IVA 21; a
                ' total of 100 gives net 82.64 and IVA 17.35 (82.64 * 0.21 = 17.3544, rounded).
                ImporteNeto = Math.Round(ImporteTotal / 1.21, 2)
                ImporteIva = Math.Round(ImporteNeto * 0.21, 2)

        End Select


        'CONVERSION MONEDAS
        Select Case Moneda

            Case "PES" : ValorCambio = 1
            Case "DOL" : Stop : ValorCambio = 1
            Case Else : Stop

        End Select

        'CONVERSION FECHAS
        Dim Fecha As Date = FechaComprobante : FechaComprobante = Fecha.ToString("yyyyMMdd")
        ' The implicit String-to-Date conversion uses the current culture, and both dates leave as
        ' yyyyMMdd.
        Fecha = FechaVencimiento : FechaVencimiento = Fecha.ToString("yyyyMMdd")

        'CONVERSION TASA DIVA
        Select Case TasaIva
            ' Unlike in GENERAR_CAE, this id is passed to AgregaIVA below, so TasaIva decides the
            ' only IVA line.
            Case 0 : Id_TasaIva = 3
            Case 10.5 : Id_TasaIva = 4
            Case 21 : Id_TasaIva = 5
            Case 27 : Id_TasaIva = 6
            Case Else : Id_TasaIva = 1
        End Select

        'CONVERSION TIPO DOCUMENTO    
        Select Case TipoDocumento
            Case "CUIT" : Id_TipoDocumento = 80
            Case "DNI" : Id_TipoDocumento = 96
            Case Else : Id_TipoDocumento = 99
        End Select


        '=====================================

        'CONVERSION TIPO DE CONCEPTO DEL COMPROBANTE
        Select Case TipoConceptoComprobante
            Case "Producto / Exportación definitiva de bienes" : Id_TipoConceptoComprobante = 1
            Case "Servicios" : Id_TipoConceptoComprobante = 2
            Case "Productos y Servicios" : Id_TipoConceptoComprobante = 3
            Case "Otro" : Id_TipoConceptoComprobante = 4
            Case Else : Stop
        End Select

        '=====================================
        AvisoFE.Show()
        AvisoFE.Refresh()

        ' Here the client is reset before the CUIT and the login, whereas GENERAR_CAE resets it
        ' after logging in.
        wsfev1.Reset()  'resetear los datos

        If ModoPruebas Then
            wsfev1.CUIT = 20220494463 'ModoPruebas=True
        Else
            '===== SETETO PARA PRODUCCION
            wsfev1.CUIT = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "") ' ModoPruebas=False
        End If

        wsfev1.URL = URLWSW ' Establecemos la URL del web service

        ' Proceso de login
        If LOGIN_CE(wsfev1) Then
            'FACTURA, 92, nro doc, nro cbte, fecha cbte, total cbte, total neto, precio exento, fecha de vto                    
            wsfev1.AgregaFactura(Id_TipoConceptoComprobante, Id_TipoDocumento, CType(NroDocumento, Double), feNro, feNro, FechaComprobante, ImporteTotal, 0, ImporteNeto, ImporteExento, FechaComprobante, FechaComprobante, FechaVencimiento, Moneda, ValorCambio)
            ' One IVA line carries the whole net amount and the IVA at the single rate.
            wsfev1.AgregaIVA(Id_TasaIva, ImporteNeto, ImporteIva)

            If AlicuotaPIB > 0 Then wsfev1.AgregaTributo(2, "Percepción I.B. Pcia.", ImporteNeto, AlicuotaPIB, ImportePIB)
            '================================================

            If Not SETEAR_TIPO_COMPROBANTE(TipoComprobante) Then Return False 'SI NO ES UN TIPO DE COMPROBANTE VALIDO QUE SALGA DEL PROCESO

            ' On success only StatusFE is set, to 'Aprobado', overwriting the CAE text
            ' AUTORIZAR_FE stored; feCAE and feVencimientoCAE still hold the granted values.
            If AUTORIZAR_FE(wsfev1, PtoVta, TipoComprobante) Then
                StatusFE = "Aprobado"
                Return True
            Else
                StatusFE = "Falla conexión a AFIP. " & wsfev1.ErrorDesc
                ErrorFE = "Error"
                Return False
            End If

        Else
            AvisoControlFE.Dispose()
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            StatusFE = "Error"
            ErrorFE = wsfev1.ErrorDesc
            Return False
        End If


    End Function


    ''' <summary>
    ''' Maps a letter code to the numeric type in TipoComp. The prefixes FC, ND and NC with letters
    ''' A, B, C and M map to 1-3, 6-8, 11-13 and 51-53, and the FCE codes with A, B and C map to
    ''' 201-203, 206-208 and 211-213; for example, 'NCEB' gives 208. Any other code, including
    ''' 'FCEM' or a bare prefix, sets TipoComp to 0, fills StatusFE and ErrorFE and returns False.
    ''' </summary>
    Private Function SETEAR_TIPO_COMPROBANTE(TipoComprobante As String) As Boolean
        Select Case TipoComprobante
            Case "FCA" : TipoComp = 1 'FACTURA
            Case "NDA" : TipoComp = 2 'NOTA DE DEBITO
            Case "NCA" : TipoComp = 3 'NOTA DE CREDITO
            Case "FCB" : TipoComp = 6
            Case "NDB" : TipoComp = 7
            Case "NCB" : TipoComp = 8
            Case "FCC" : TipoComp = 11
            Case "NDC" : TipoComp = 12
            Case "NCC" : TipoComp = 13
            Case "FCM" : TipoComp = 51
            Case "NDM" : TipoComp = 52
            Case "NCM" : TipoComp = 53

                '-------FACTURA DE CREDITO
            Case "FCEA" : TipoComp = 201
            Case "NDEA" : TipoComp = 202
            Case "NCEA" : TipoComp = 203
            Case "FCEB" : TipoComp = 206
            Case "NDEB" : TipoComp = 207
            Case "NCEB" : TipoComp = 208
            Case "FCEC" : TipoComp = 211
            Case "NDEC" : TipoComp = 212
            Case "NCEC" : TipoComp = 213

            Case Else : TipoComp = 0
                StatusFE = "Error" : ErrorFE = "No es un tipo de comprobante válido" : Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Sends one message with the file at PathAdjunto attached, using the SMTP settings in the
    ''' FEEMAIL system parameters and copying FEEMAILBKP. Only an SmtpException from the send is
    ''' caught; it is reported through PROCESAR_ERROR and the function returns False. Errors while
    ''' building the message, such as a malformed address or an attachment path that does not exist,
    ''' reach the caller.
    ''' </summary>
    Public Function SendMailFE(Email As String, MostrarComo As String, Asunto As String, Mensaje As String, Para As String, PathAdjunto As String) As Boolean

        Dim objMsg As New Net.Mail.MailMessage
        Dim sSmtp As New Net.Mail.SmtpClient
        sSmtp.Credentials = New System.Net.NetworkCredential(PARAMETRO_SISTEMA("FEEMAILUSR"), PARAMETRO_SISTEMA("FEEMAILPASS"))
        sSmtp.Host = PARAMETRO_SISTEMA("FEEMAILSMTP")
        sSmtp.Port = PARAMETRO_SISTEMA("FEEMAILPORT")
        ' SSL is turned off only by the exact value 'N'; any other value, including an empty one,
        ' turns it on.
        If PARAMETRO_SISTEMA("FEEMAILSMSSL") = "N" Then sSmtp.EnableSsl = False Else sSmtp.EnableSsl = True

        objMsg.To.Add(Para)

        ' The sender address is the SMTP user itself, with MostrarComo as its display name,
        ' encoded in UTF-8.
        objMsg.From = New System.Net.Mail.MailAddress(PARAMETRO_SISTEMA("FEEMAILUSR"), MostrarComo, System.Text.Encoding.UTF8)

        objMsg.Subject = Asunto
        objMsg.Body = Mensaje
        objMsg.CC.Add(PARAMETRO_SISTEMA("FEEMAILBKP"))

        objMsg.Attachments.Add(New Net.Mail.Attachment(PathAdjunto))

        Try
            sSmtp.Send(objMsg)
        Catch ex As Net.Mail.SmtpException
            PROCESAR_ERROR("SendMailFE", Err.Number, Err.Description, True, False)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Returns display text for a voucher. It gives the CAE line when the service has a CAE,
    ''' 'Comprobante NO AUTORIZADO en A.F.I.P.' when the answer's CAE is empty, and an empty string
    ''' after a failed login, which also shows the error. It replaces the module-level client
    ''' through INICIAR_FE.
    ''' </summary>
    Public Function CONSULTAR_CAE(CodComprobante As String, NroComprobante As String, Cuit As Double, PuntoVenta As Integer) As String

        INICIAR_FE()
        wsfev1.URL = URLWSW ' Establecemos la URL del web service

        wsfev1.CUIT = Cuit
        Dim Cae, VencimientoCae As String

        With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
            Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
            Dim pathkey As String = .GetString("FE", "PATHKEY", "?")


            ' Proceso de login
            If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                'obtener el cae del sistema electrónico

                Cae = "" : VencimientoCae = ""
                ' Only Cae is inspected afterwards, so a query that fails also ends in the
                ' not-authorized text.
                wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), Cae, VencimientoCae)
                AvisoFE.Dispose()

                If Cae = "" Then
                    Return "Comprobante NO AUTORIZADO en A.F.I.P."
                Else
                    Return "C.A.E. N° " & Cae & " - C.A.E. Vto. " & Date.ParseExact(VencimientoCae, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                End If
            Else
                AvisoFE.Dispose()
                AvisoControlFE.Dispose()
                MsgBox(wsfev1.ErrorDesc)
            End If

        End With
        Return ""
    End Function



    ''' <summary>
    ''' Same query as CONSULTAR_CAE, but the result goes into module fields. On success feCAE and
    ''' feVencimientoCAE take the queried values, and StatusFE ends with the CAE line, overwriting
    ''' the 'Aprobado' set just before it. On an empty CAE, ErrorFE is 'Error' and StatusFE holds
    ''' the client's description. Exceptions are caught, and their message goes to StatusFE.
    ''' </summary>
    Public Function CONSULTAR_CAE2(CodComprobante As String, NroComprobante As String, Cuit As Double, PuntoVenta As Integer) As Boolean
        Try

            INICIAR_FE()
            wsfev1.URL = URLWSW ' Establecemos la URL del web service

            wsfev1.CUIT = Cuit

            StatusFE = "" : ErrorFE = ""

            With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
                Dim pathkey As String = .GetString("FE", "PATHKEY", "?")

                ' Proceso de login
                If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                    'obtener el cae del sistema electrónico
                    Dim Cae, VencimientoCae As String
                    Cae = "" : VencimientoCae = ""
                    wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), Cae, VencimientoCae)
                    AvisoFE.Dispose()

                    If Cae = "" Then
                        ErrorFE = "Error"
                        StatusFE = wsfev1.ErrorDesc
                        Return False
                    Else
                        StatusFE = "Aprobado"
                        ErrorFE = ""
                        feCAE = Cae
                        feVencimientoCAE = VencimientoCae
                        StatusFE = "C.A.E. N° " & Cae & " - C.A.E. Vto. " & Date.ParseExact(VencimientoCae, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                        Return True
                    End If
                Else
                    AvisoFE.Dispose()
                    AvisoControlFE.Dispose()
                    ErrorFE = "Error"
                    Return False
                End If
            End With
        Catch ex As Exception
            ErrorFE = "Error"
            StatusFE = ex.Message
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the next number for a point of sale and type, or -1 when the login, the query or
    ''' anything else fails. Unlike OBTENER_NUMERACION_FE, it changes neither feNro nor TipoComp,
    ''' and it passes TipoComprobante to the service as given, without SETEAR_TIPO_COMPROBANTE.
    ''' </summary>
    Public Function PROXIMA_NUMERACION_FE(PtoVta As String, TipoComprobante As String) As Integer
        Dim proxNumero As Integer = -1
        Try
            INICIAR_FE()
            wsfev1.URL = URLWSW ' Establecemos la URL del web service

            'CUIT: Normalmente es 20123456789
            wsfev1.CUIT = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "") : If ModoPruebas Then wsfev1.CUIT = 20220494463

            wsfev1.URL = URLWSW ' Establecemos la URL del web service

            Application.DoEvents()
            AvisoFE.Show() : AvisoFE.Refresh()

            If LOGIN_CE(wsfev1) Then
                If Not wsfev1.RecuperaLastCMP(PtoVta, TipoComprobante, proxNumero) Then
                    AvisoFE.Dispose()
                    Return -1
                Else
                    ' The service wrote the last number into proxNumero by reference; for example,
                    ' 41 gives 42.
                    proxNumero += 1
                End If
            Else
                AvisoFE.Dispose()
                Return -1
            End If
            AvisoFE.Dispose()
            Return proxNumero
        Catch ex As Exception
            AvisoFE.Dispose()
            Return -1
        End Try
    End Function

    Public Function TEST_FE2(Cuit As Double, CRT As String, KEY As String, PuntoVenta As Integer)

    End Function

    ''' <summary>
    ''' Computes a check digit for a digit string. Digits in odd positions (1st, 3rd, ...) are
    ''' summed and tripled, digits in even positions are added, and the result is the distance from
    ''' that total to the next multiple of 10. For '1234': (1+3)*3 = 12, plus 2+4 gives 18, and the
    ''' next multiple is 20, so the result is '2'. An empty string gives '0', and any non-digit
    ''' makes CDbl throw, so the function returns '?'.
    ''' </summary>
    Function COMPONER_DIGITO_VERIFICADOR_CAE(Cae As String) As String
        Dim S As Double
        Dim i As Double
        Dim r As Integer
        Dim N As Integer

        Try
            r = 0 : S = 1

            For i = S To Len(Cae) Step 2
                r = r + CDbl(Mid(Cae, i, 1))
            Next

            r = r * 3 : N = 0

            For i = 2 To Len(Cae) Step 2
                N = N + CDbl(Mid(Cae, i, 1))
            Next

            i = r + N
            N = 0

            Do Until (Int(i / 10) * 10 = i)
                i = i + 1
                N = N + 1
            Loop

            ' N is an Integer returned through the String result type, so the digit comes back as
            ' its text.
            Return N


        Catch
            Err.Clear()
            Return "?"
        End Try

    End Function

    ''' <summary>
    ''' Confirms an authorization by querying the voucher. It returns True only when the service's
    ''' CAE and expiry equal feCAE and feVencimientoCAE, and in that case puts the CAE line in
    ''' StatusFE. A mismatch blanks feCAE and feVencimientoCAE; an empty answer returns False and
    ''' leaves them as they are; a failed login shows the error and returns False. It replaces the
    ''' module-level client through INICIAR_FE.
    ''' </summary>
    Public Function CONSULTAR_CAE3(CodComprobante As String, NroComprobante As String, Cuit As Double, PuntoVenta As Integer) As Boolean

        INICIAR_FE()
        wsfev1.URL = URLWSW ' Establecemos la URL del web service

        wsfev1.CUIT = Cuit

        With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
            Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
            Dim pathkey As String = .GetString("FE", "PATHKEY", "?")


            ' Proceso de login
            If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                'obtener el cae del sistema electrónico
                Dim Cae, VencimientoCae As String
                Cae = "" : VencimientoCae = ""
                wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), Cae, VencimientoCae)
                AvisoFE.Dispose()

                If Cae = "" Then
                    Return False
                Else
                    If feCAE <> Cae Or feVencimientoCAE <> VencimientoCae Then
                        feCAE = ""
                        feVencimientoCAE = ""
                        Return False
                    Else
                        StatusFE = "C.A.E. N° " & Cae & " - C.A.E. Vto. " & Date.ParseExact(VencimientoCae, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                        Return True
                    End If

                End If
            Else
                AvisoFE.Dispose()
                AvisoControlFE.Dispose()
                MsgBox(wsfev1.ErrorDesc)
            End If

        End With
        Return False
    End Function

    ''' <summary>
    ''' Turns a digit string into barcode-font text, two digits per character. A pair from 00 to 93
    ''' becomes the character with code pair+33, a pair from 94 to 99 becomes pair+101, and the
    ''' result is framed by Chr(201) and Chr(202). With key True, a check digit is appended first. A
    ''' non-digit, an odd length after the optional check digit, or an empty input yields an empty
    ''' string.
    ''' </summary>
    Public Function Code25I(ByVal chaine As String, Optional ByVal key As Boolean = False) As String
        ' Key calcul boolean if true calcul clé code25I
        Dim C As Integer
        Dim i As Integer
        Dim Retour As String
        Dim Cle As Long
        Retour = ""  'on initialise la chaine

        ' Si longueur paire @ Ean
        If Len(chaine) > 0 Then
            ' si que des chiffres
            For i = 1 To Len(chaine)
                If Asc(Mid(chaine, i, 1)) < 48 Or Asc(Mid(chaine, i, 1)) > 57 Then
                    GoTo SortieProc
                End If
            Next i

            ' For the check digit, the digits taken from the right (the first, third and so on)
            ' are summed and tripled, the other digits are added, and (10 - sum mod 10) mod 10 is
            ' appended. For '123': (3+1)*3 = 12, plus 2 gives 14, so 6 is appended and the string
            ' becomes '1236'.
            If key Then
                For i = Len(chaine) To 1 Step -2
                    Cle = Cle + Val(Mid(chaine, i, 1))
                Next
                Cle = Cle * 3
                For i = Len(chaine) - 1 To 1 Step -2
                    Cle = Cle + Val(Mid(chaine, i, 1))
                Next
                chaine = chaine & (10 - (Cle Mod 10)) Mod 10
            End If

            ' Si longueur paire @ Ean
            If Len(chaine) / 2 <> Len(chaine) \ 2 Then
                GoTo SortieProc
            End If
            For i = 1 To Len(chaine) Step 2
                C = Val(Mid(chaine, i, 2))  'Two digits to Val
                ' For example, pair '12' gives Chr(45) and pair '95' gives Chr(196), so '1236'
                ' becomes Chr(201) & Chr(45) & Chr(69) & Chr(202).
                C = IIf(C < 94, C + 33, C + 101)
                Retour = Retour & Chr(C)
            Next i
            Retour = Chr(201) & Retour & Chr(202)
        End If

SortieProc:
        Code25I = Retour
    End Function

    ''' <summary>
    ''' Same query as CONSULTAR_CAE2, but it writes feCAEControl, feVencimientoCAEControl,
    ''' StatusFEControl and ErrorFEControl and leaves feCAE and feVencimientoCAE alone. With no
    ''' network available, or after a failed login, it falls through to the last line and returns
    ''' False with ErrorFEControl 'Error'.
    ''' </summary>
    Public Function CONSULTAR_CAE4(CodComprobante As String, NroComprobante As String, Cuit As Double, PuntoVenta As Integer) As Boolean
        Try

            INICIAR_FE()

            If Not My.Computer.Network.IsAvailable Then

            Else

                wsfev1.URL = URLWSW ' Establecemos la URL del web service

                wsfev1.CUIT = Cuit

                StatusFEControl = "" : ErrorFEControl = ""

                With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                    Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
                    Dim pathkey As String = .GetString("FE", "PATHKEY", "?")

                    ' Proceso de login
                    If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                        'obtener el cae del sistema electrónico
                        Dim Cae, VencimientoCae As String
                        Cae = "" : VencimientoCae = ""
                        wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), Cae, VencimientoCae)
                        AvisoFE.Dispose()

                        If Cae = "" Then
                            ErrorFEControl = "Error"
                            StatusFEControl = wsfev1.ErrorDesc
                            Return False
                        Else
                            StatusFEControl = "Aprobado"
                            ErrorFEControl = ""
                            feCAEControl = Cae
                            feVencimientoCAEControl = VencimientoCae
                            StatusFEControl = "C.A.E. N° " & Cae & " - C.A.E. Vto. " & Date.ParseExact(VencimientoCae, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                            Return True
                        End If
                    End If
                End With

            End If
            AvisoFE.Dispose() : ErrorFEControl = "Error" : Return False
        Catch ex As Exception
            ErrorFEControl = "Error"
            StatusFE = ex.Message
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            CONSULTAR_CAE4 = False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Test that asks for the last number of a fixed point of sale and type, queries that voucher
    ''' and shows its authorization code, document, total and number from CmpConsultarCbte. It
    ''' builds its own client with service addresses written in the code, so it does not depend on
    ''' INICIAR_FE. No value is assigned to the result, so it returns False.
    ''' </summary>
    Public Function PRUEBA_DALTEVEL() As Boolean
        'ESTA ES LA RUTINA DEL ENCABEZADO
        Dim TipoCbte As Integer
        Dim UltNro As Double
        Dim PtoVta As Integer
        Dim FechaComprobante As String
        Dim Cae As String
        Dim Resultado As String
        Dim Fecha As String
        Dim VencimientoCae As String

        Cae = "" : Resultado = "" : PtoVta = 17 : TipoCbte = 6 : UltNro = 753 'DEL 2010-2-24 AL 4

        Fecha = System.DateTime.Today.ToString("yyyyMMdd") : FechaComprobante = "" : VencimientoCae = ""

        'ESTA ES LA RUTINA DEL PRODUCTO (TAMBIEN APARECE EN EL IVA)

        Dim CAES As Object

        ' Crear el objeto wsfev1 para utilizar el web service
        Dim wsfev1 As New LANDELIX.BIWSFEV1()

        wsfev1.CUIT = 20205675451 : wsfev1.URL = "https://wswhomo.afip.gov.ar/wsfev1/service.asmx"


        ' Proceso de login
        If wsfev1.login("certificado.crt", "clave.key", "https://wsaahomo.afip.gov.ar/ws/services/LoginCms") Then

            If Not wsfev1.RecuperaLastCMP(PtoVta, TipoCbte, UltNro) Then
                MsgBox(wsfev1.ErrorDesc)
            End If

            'CBTEDESDE Y CBTEHASTA - ESTOS NUMEROS SE ARBITRAN

            'datos del FACTURA
            'se recomienda consultar el ult nro

            ' Consulta a comprobantes emitidos
            wsfev1.CmpConsultar(TipoCbte, PtoVta, UltNro, Cae, VencimientoCae)

            ' CmpConsultarCbte is handled late-bound through Object, so its member names are
            ' resolved only at run time.
            CAES = wsfev1.CmpConsultarCbte
            MsgBox(CAES.CodAutorizacion + Str(Math.Round(CAES.DocNro, 0)) + " Importe" + Str(CAES.imptotal) + " Factura: " + Str(CAES.Cbtedesde) + " Pto: " + Str(PtoVta))

        Else
            MsgBox(wsfev1.ErrorDesc)
        End If

    End Function

    ''' <summary>
    ''' Checks that a local voucher matches the service's record. Number, CAE, date (local text
    ''' converted to yyyyMMdd) and total rounded to two decimals must all be equal. Only then does
    ''' it return True and set StatusFEControl to 'Aprobado'. A difference, a failed query, a failed
    ''' login or an exception returns False with ErrorFEControl 'Error', and the data read is kept
    ''' in mCpFeAFIP.
    ''' </summary>
    Function CONFIRMAR_CMP_AFIP(CodComprobante As String, FechaComprobante As String, NroComprobante As String, PuntoVenta As Integer, TotalComprobante As String, CAE As String) As Boolean
        Try

            INICIAR_FE()
            wsfev1.URL = URLWSW ' Establecemos la URL del web service

            'CUIT: Normalmente es 20123456789
            wsfev1.CUIT = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "")

            StatusFEControl = "" : ErrorFEControl = ""

            With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
                Dim pathkey As String = .GetString("FE", "PATHKEY", "?")

                ' Proceso de login
                If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                    Dim CaeAFIP, FechaCbte As String
                    CaeAFIP = "" : FechaCbte = ""
                    ' The fifth output fills FechaCbte, the same slot other functions read as the
                    ' CAE expiry; the comparisons below use the voucher object instead.
                    If Not wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), CaeAFIP, FechaCbte) Then
                        ErrorFEControl = "Error" : StatusFE = wsfev1.ErrorDesc
                        AvisoFE.Dispose()
                        AvisoControlFE.Dispose()
                        Return False
                    End If

                    Dim CAES As Object = wsfev1.CmpConsultarCbte

                    ' Str puts a leading space before non-negative numbers, so 753 becomes ' 753',
                    ' which is why the comparisons below trim. Str also always writes '.' as the
                    ' decimal point.
                    mCpFeAFIP.NumeroFC = Str(CAES.Cbtedesde)
                    mCpFeAFIP.CAE = CAES.CodAutorizacion
                    mCpFeAFIP.Fecha = CAES.CbteFch
                    mCpFeAFIP.Vencimiento = CAES.FchVto

                    mCpFeAFIP.Total = Str(CAES.Imptotal)

                    AvisoFE.Dispose()
                    CAES = Nothing

                    'COMPARACION DEL REGISTRO LOCAL CON EL REMOTO
                    Dim DifRemota As Boolean = False

                    ' NroComprobante must come without leading zeros, since '00000753' does not
                    ' equal '753'.
                    If mCpFeAFIP.NumeroFC.Trim <> NroComprobante Then DifRemota = True

                    If mCpFeAFIP.CAE.Trim <> CAE Then DifRemota = True
                    ' CbteFch from the service is yyyyMMdd text, so the local date is converted to
                    ' the same form before the comparison.
                    FechaComprobante = CType(FechaComprobante, Date).ToString("yyyyMMdd")
                    If mCpFeAFIP.Fecha.Trim <> FechaComprobante Then DifRemota = True
                    ' The '.' from Str becomes ',' before conversion, so ' 1234.5' turns into
                    ' '1234,5', which reads as 1234.5 under a culture that uses the comma as
                    ' decimal separator. The totals must then match exactly once the local total
                    ' is rounded to two decimals.
                    Dim Total As Double = CType(Replace(mCpFeAFIP.Total.Trim, ".", ","), Double)
                    If Total - Math.Round(CType(TotalComprobante, Double), 2) <> 0 Then DifRemota = True

                    If DifRemota = True Then
                        ErrorFEControl = "Error"
                        CAES = Nothing : Return False

                    End If

                    StatusFEControl = "Aprobado" : ErrorFEControl = ""
                    Return True

                End If
            End With
            AvisoFE.Dispose() : AvisoControlFE.Dispose() : ErrorFEControl = "Error" : Return False
        Catch ex As Exception
            ErrorFEControl = "Error"
            StatusFE = ex.Message
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            CONFIRMAR_CMP_AFIP = False
        End Try
    End Function

    ''' <summary>
    ''' Shows the service's data for a voucher in a message box: document, the local entity matched
    ''' by CAE, dates, total and CAE. The type, point of sale and number shown are read from the
    ''' ConsultarCAE form. Every path returns False, so the message box is the only output; a failed
    ''' query shows the service error instead.
    ''' </summary>
    Function VER_CMP_AFIP_INGRESADO(CodComprobante As String, NroComprobante As String, PuntoVenta As Integer) As Boolean
        Try

            INICIAR_FE()
            wsfev1.URL = URLWSW ' Establecemos la URL del web service

            'CUIT: Normalmente es 20123456789
            wsfev1.CUIT = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "")

            StatusFEControl = "" : ErrorFEControl = ""

            With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                Dim Pathcrt As String = .GetString("FE", "PATHCRT", "?")
                Dim pathkey As String = .GetString("FE", "PATHKEY", "?")

                ' Proceso de login
                If (wsfev1.login(Pathcrt, pathkey, URLWSAA)) Then

                    Dim Cae, FechaCbte As String
                    Cae = "" : FechaCbte = ""
                    If Not wsfev1.CmpConsultar(CodComprobante, PuntoVenta, CType(NroComprobante, Double), Cae, FechaCbte) Then
                        ErrorFEControl = "Error" : StatusFE = wsfev1.ErrorDesc
                        AvisoFE.Dispose()
                        AvisoControlFE.Dispose()
                        DevExpress.XtraEditors.XtraMessageBox.Show(wsfev1.ErrorDesc, "Mensaje AFIP", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Return False
                    End If

                    Dim datos As Object = wsfev1.CmpConsultarCbte

                    Dim tipodoc, nrodoc, entidad, entidad2, fechacbte2, fechavto, fechavtocae, contacto As String
                    nrodoc = "" : contacto = ""

                    'OBTENER LA ENTIDAD DESDE EL SISTEMA
                    entidad = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,CAE from [CP] where CAE='" & datos.CodAutorizacion & "'", "ID_ENTIDAD") : If entidad = "..." Then entidad2 = "..." Else entidad2 = DEVOLUCION_PRIMARIA_SQL("Select ENTIDAD,ID_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & entidad, "ENTIDAD")
                    ' The entity is looked up locally by the CAE the service returned; when that
                    ' lookup yields '...', the same text is shown and the second query is skipped.
                    ' For CUIT documents (80) the number is split 2-8-1, so 20123456789 becomes
                    ' '20-12345678-9'; for DNI (96) the number stays blank.
                    Select Case datos.DocTipo
                        Case 80 : tipodoc = " CUIT" : nrodoc = Mid(datos.DocNro, 1, 2) & "-" & Mid(datos.DocNro, 3, 8) & "-" & Mid(datos.DocNro, 11, 1)
                        Case 96 : tipodoc = "DNI"
                        Case Else : tipodoc = "?"
                    End Select

                    ' Service dates are yyyyMMdd text and are rearranged by position into
                    ' dd/MM/yyyy.
                    fechacbte2 = Mid(datos.CbteFch, 7, 2) & "/" & Mid(datos.CbteFch, 5, 2) & "/" & Mid(datos.CbteFch, 1, 4)
                    fechavto = Mid(datos.FchVtoPago, 7, 2) & "/" & Mid(datos.FchVtoPago, 5, 2) & "/" & Mid(datos.FchVtoPago, 1, 4)
                    fechavtocae = Mid(datos.FchVto, 7, 2) & "/" & Mid(datos.FchVto, 5, 2) & "/" & Mid(datos.FchVto, 1, 4)

                    AvisoFE.Dispose()

                    DevExpress.XtraEditors.XtraMessageBox.Show("Comprobante: " & LanraTro.ConsultarCAE.txtTC.Text & " " & MASCARA_CEROS(LanraTro.ConsultarCAE.txtNroTalonario.Text, 4) & "-" & MASCARA_CEROS(LanraTro.ConsultarCAE.txtNroComprobante.Text, 8) & vbNewLine &
                           "Doc.: " & tipodoc & " " & nrodoc & contacto & vbNewLine &
                           "Entidad Sistema: " & entidad2 & vbNewLine &
                           "Fecha Comprobante: " & fechacbte2 & vbNewLine &
                           "Fecha Vencimiento: " & fechavto & vbNewLine &
                           "TOTAL $ : " & Str(datos.Imptotal) & vbNewLine & vbNewLine &
                           "Venc.CAE: " & fechavtocae & vbNewLine &
                           "CAE: " & datos.CodAutorizacion & vbNewLine)

                    Return False
                End If
            End With

            AvisoFE.Dispose() : AvisoControlFE.Dispose() : ErrorFEControl = "Error" : Return False

        Catch ex As Exception

            ErrorFEControl = "Error"

            StatusFE = ex.Message
            AvisoFE.Dispose()
            AvisoControlFE.Dispose()
            VER_CMP_AFIP_INGRESADO = False
        End Try
    End Function

    ''' <summary>
    ''' Manual test of an FCE B invoice (type 206, written into the module's TipoComp) using a new
    ''' module-level client. The total of 7,260,000 is net 6,000,000 plus IVA 1,260,000 at 21%. The
    ''' answer is read through SFResultado, SFCAE and SFVencimiento rather than AutorizarRespuesta.
    ''' </summary>
    Private Sub Command1_Click()
        Dim UltNro As Double
        'ESTA ES LA RUTINA DEL ENCABEZADO
        Dim Nro As Integer = 2000
        TipoComp = 206

        Dim Fecha As Date
        Fecha = Format(Now(), "yyyymmdd")

        Dim Fecha2 As Date
        Fecha2 = Format(DateDiff(DateInterval.Day, 30, Now(), "yyyymmdd"), "")

        wsfev1 = New LANDELIX.BIWSFEV1

        wsfev1.CUIT = 20220494463 : wsfev1.URL = URLWSW ' Establecemos la URL del web service
        wsfev1.Depurar = True ' para generar un archivo de depuración

        ' Proceso de login
        If Not wsfev1.login("certificado.crt", "clave.key", URLWSAA) Then
            MsgBox(wsfev1.ErrorDesc)
            Exit Sub
        End If



        'datos del FACTURA
        If (Not wsfev1.RecuperaLastCMP(Nro, TipoComp, UltNro)) Then
            MsgBox(wsfev1.ErrorDesc)
            Exit Sub
        End If
        UltNro = UltNro + 1

        ' Datos generales
        wsfev1.AgregaFactura(1, 80, 30504507323, UltNro, UltNro, Fecha, 7260000, 0, 6000000, 0, , , Fecha2, "PES", 1) ' los campos CAE y vencimiento se completaran al recibir la respuesta

        wsfev1.AgregaIVA(5, 6000000, 1260000)


        wsfev1.AgregaOpcional("2101", "0000000000000000000000")

        If (Not wsfev1.Autorizar(Nro, TipoComp)) Then
            MsgBox(wsfev1.ErrorDesc)
        Else
            ' Resultado A=aceptado, R=rechazado, P=pendiente
            If (wsfev1.SFResultado(0) = "A") Then
                MsgBox("Felicitaciones! CAE y Vencimiento: " & wsfev1.SFCAE(0) & "/" & wsfev1.SFVencimiento(0))
            Else
                MsgBox(wsfev1.AutorizarRespuestaObs(0))
            End If
        End If
    End Sub

#Region "CONSULTAR CUIT"

    ''' <summary>
    ''' Queries the ARBA register for a CUIT (dashes removed) over the fixed period written in the
    ''' call. It shows the perception and retention rates and groups, or the error, in a message
    ''' box.
    ''' </summary>
    Public Sub XX(CuitConsulta As String)
        Dim oPad As New wsPadronARBA
        With oPad
            .User = "30000000007"
            .Password = "<ARBA_PASSWORD>"
            .ModoProduccion = True
            If .ConsultaAlicuota("20190901", "20190930", Replace(CuitConsulta, "-", "")) Then
                ' Percepcion y Retencion
                Dim Percepcion As String
                Dim Retencion As String
                Dim GrupoPer As String
                Dim GrupoRet As String
                Percepcion = .ConsultaAlicuotaRespuesta.AlicuotaPercepcion
                Retencion = .ConsultaAlicuotaRespuesta.AlicuotaRetencion
                GrupoPer = .ConsultaAlicuotaRespuesta.GrupoPercepcion
                GrupoRet = .ConsultaAlicuotaRespuesta.GrupoRetencion
                MsgBox("Percepcion: " & Percepcion & "   ///   Retencion: " & Retencion & "   ///   " & GrupoPer & GrupoRet)
            Else
                MsgBox(.ErrorDesc)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Downloads the registration certificate PDF for a fixed CUIT to a fixed path and reports the
    ''' outcome in a message box.
    ''' </summary>
    Public Sub xx1()
        Dim wsPad As New wsPadron

        If wsPad.descargarConstancia(20220494463, "c:\0\constancia.pdf") Then
            MsgBox("Constancia descargada")
        Else
            MsgBox(wsPad.ErrorDesc)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The CAE expiry is formatted as yyyyMMdd before it goes to Barcode.GenerarCodigo along with
    ''' the issuer, type, point of sale and CAE; the image goes to the fixed path in the call.
    ''' </summary>
    Public Sub GENERAR_CODIGO_BARRAS_BMP(Cuit As Double, TipoComprobante As Integer, PuntoVenta As Integer, Cae As String, VtoCae As Date)
        Dim Codigo As New Barcode
        Codigo.TamanioFuente = 8

        Dim VtoCaeAFIP As String
        VtoCaeAFIP = Format(VtoCae, "yyyyMMdd")
        'aAAAAMMDD
        Codigo.GenerarCodigo(Cuit, TipoComprobante, PuntoVenta, Cae, VtoCaeAFIP, "C:\SistemasObrinia\LanraTro\rpt\codigobarras.bmp")

    End Sub

    Private Sub xx3()
        Dim oCDC As New wscdc
        oCDC.Depurar = True
        oCDC.CUIT = 20220494463
        oCDC.URL = "https://wswhomo.afip.gov.ar/WSCDC/service.asmx"

    End Sub

    '*==============================================================================================
    Public Function DecodeBase64ToString(ByVal valor As String) As String
        'esta funcion pasa de texto en 64 a string
        Dim datos As Byte() = Convert.FromBase64String(valor)
        ' FromBase64String throws FormatException for text that is not valid Base64; the decoded
        ' bytes are read as UTF-8.
        Dim returnValue As String = System.Text.Encoding.UTF8.GetString(datos)
        Return returnValue
    End Function
    Public Function EncodeStrToBase64(ByVal valor As String) As String
        ' Every '#' becomes a double quote before encoding, which lets callers such as GENERAR_QR
        ' write JSON with '#' in place of quotes. As a result, a literal '#' cannot survive this
        ' step. For example, '{#ver#:1}' becomes {"ver":1} and is then encoded from its UTF-8
        ' bytes.
        valor = Replace(valor, "#", Chr(34))
        'esta funcion pasa de string a texto en 64 - por ultimo replace
        Dim returnValue As String
        Dim datos As Byte() = System.Text.Encoding.UTF8.GetBytes(valor)
        returnValue = Convert.ToBase64String(datos)
        Return returnValue
    End Function
    '============================================*

    Public Function GENERAR_QR(ArchivoPDFSinExtension As String, CaeQR As String) As Boolean
        ' Builds the QR payload for the voucher shown on ComprobantesItem and stores it, with the
        ' PDF name, in config.ini. It then starts the external qr2.exe program and waits for it to
        ' create qr.jpg in PathPRG. Returns True once that file exists, and False when the wait
        ' runs out or anything throws (reported through PROCESAR_ERROR).
        Try

            Dim TC, CUIT_EMISOR, TA, NC, PV, Moneda, Cotizacion, tipodocrec, com1 As String
            Dim CuitReceptor As String
            Dim TipoDocRecepor As String

            Dim FECHA2 As String
            ' The date goes as yyyy-MM-dd, unlike the yyyyMMdd used with the web service.
            FECHA2 = Format(CDate(LanraTro.ComprobantesItem.txtFechaComprobante.Text), "yyyy-MM-dd")
            ' CUIT, point of sale and number pass through CDbl, CInt and CLng before landing in
            ' String variables, so dashes and leading zeros disappear; for example, '0003' becomes
            ' '3'.
            CUIT_EMISOR = CDbl(Replace(PARAMETRO_SISTEMA("CUIT"), "-", ""))
            PV = CInt(LanraTro.ComprobantesItem.txtNroTalonario.Text)
            NC = CLng(LanraTro.ComprobantesItem.txtNroComprobante.Text)
            Cotizacion = "1"
            Moneda = "PES"

            TA = ""
            ' When FORMATO_IMPORTE's text ends in '.00', the whole-number part of the total is
            ' formatted instead; otherwise the formatted total goes as is.
            If Right(FORMATO_IMPORTE(LanraTro.ComprobantesItem.txtTotal.Text), 3) = ".00" Then
                TA = FORMATO_IMPORTE(Int(CDbl(LanraTro.ComprobantesItem.txtTotal.Text)))
            Else
                TA = FORMATO_IMPORTE(LanraTro.ComprobantesItem.txtTotal.Text)
            End If

            'DESARROLLO PARA EL CAMPO TIPO_CBTE DEL COMPROBANTE
            '--------------------------ENTRADA---------------------------------------------------------
            Select Case LanraTro.ComprobantesItem.txtTC.Text
                Case "Factura" : TC = "FC"
                Case "Nota de Débito" : TC = "ND"
                Case "Nota de Crédito" : TC = "NC"
                Case "FCE Factura" : TC = "FCE"
                Case "FCE Nota de Débito" : TC = "NDE"
                Case "FCE Nota de Crédito" : TC = "NCE"
                Case Else : TC = ""
            End Select

            ' The form's type text plus its letter sets TipoComp for the payload. An unrecognized
            ' type text leaves only the letter, so TipoComp becomes 0 and the payload carries
            ' tipoCmp 0.
            SETEAR_TIPO_COMPROBANTE(TC & LanraTro.ComprobantesItem.txtLETRA.Text)
            '------------------------------------------------------------------------------------------

            TipoDocRecepor = ""
            ' Receiver document: a 'Consumidor Final' entity whose total is above LIMITE_CF sends
            ' its DNI, and below that limit it sends the number 99. Other entities send their CUIT
            ' without dashes. The type text then maps to 80, 96 or 99, as in GENERAR_CAE.
            If DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", CType(LanraTro.ComprobantesItem.GridLookUpEditEntidades.EditValue, String), False) = "Consumidor Final" Then
                If CDbl(LanraTro.ComprobantesItem.txtTotal.Text) > CInt(PARAMETRO_SISTEMA("LIMITE_CF")) Then
                    'NO PASA EL NRO DE OCUMENTO EN LOS COMP. PARA CONSUMIDOR FINAL - SOLO EN LOS DE FACTURA A MAYORES A 1000
                    TipoDocRecepor = "DNI"
                    CuitReceptor = DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", CType(LanraTro.ComprobantesItem.GridLookUpEditEntidades.EditValue, String), False)
                Else
                    TipoDocRecepor = "DNI"
                    CuitReceptor = "99"
                End If
            Else
                TipoDocRecepor = "CUIT"
                CuitReceptor = Replace(DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "CUIT", CType(LanraTro.ComprobantesItem.GridLookUpEditEntidades.EditValue, String), False), "-", "")
            End If

            Select Case TipoDocRecepor
                Case "CUIT" : tipodocrec = "80"
                Case "DNI" : tipodocrec = "96"
                Case Else : tipodocrec = "99"
            End Select

            ' Each '#' marks a quote that EncodeStrToBase64 restores, so the payload is JSON with
            ' keys ver, fecha, cuit, ptoVta, tipoCmp, nroCmp, importe, moneda, ctz, tipoDocRec,
            ' nroDocRec, tipoCodAut and codAut. Currency is fixed to PES with rate 1, and
            ' tipoCodAut to E.
            com1 = "{#ver#:1,#fecha#:#" & FECHA2 & "#,#cuit#:" & CUIT_EMISOR & ",#ptoVta#:" & PV & ",#tipoCmp#:" & TipoComp & ",#nroCmp#:" & NC & ",#importe#:" & TA & ",#moneda#:#" & Moneda & "#,#ctz#:" & Cotizacion & ",#tipoDocRec#:" & tipodocrec & ",#nroDocRec#:" & CuitReceptor & ",#tipoCodAut#:#E#,#codAut#:" & CaeQR & "}"
            ' The Base64 text is then appended as the p query parameter of AFIP's QR address.
            com1 = EncodeStrToBase64(com1)

            'URL DE AFIP PARA CARGAR EL CODIGO QR AL IMPRIMIR EN A4
            com1 = "https://www.afip.gob.ar/fe/qr/?p=" & com1

            ' The PDF name goes to FE/QR and the full address to FE/QRSEC, both written before the
            ' external program is started.
            With New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                .WriteString("FE", "QR", ArchivoPDFSinExtension)

                'ACTIVAR PARA EJECUCION ALTERNATIVA DEL CODIGO QR
                .WriteString("FE", "QRSEC", com1)

            End With
            System.Threading.Thread.Sleep(1000)

            ' Any old qr.jpg is deleted first, so the file's existence in the wait below means the
            ' program has produced a new one.
            Dim doGenerarQR As New System.Diagnostics.ProcessStartInfo
            doGenerarQR.UseShellExecute = True
            'delete qr.jpg si existe
            If System.IO.File.Exists(PathPRG & "qr.jpg") Then System.IO.File.Delete(PathPRG & "qr.jpg")
            System.Threading.Thread.Sleep(1000)
            doGenerarQR.FileName = "C:\SistemasObrinia\LanraTro\qr2.exe"
            ' The fixed program path is passed through RUTA_LOCAL before the process starts.
            doGenerarQR.FileName = RUTA_LOCAL(doGenerarQR.FileName)
            Process.Start(doGenerarQR)
            doGenerarQR = Nothing

            Dim seg As Integer = 0
            ' The wait counts loop iterations, not time, so its length depends on machine speed;
            ' 150000 iterations without the file count as failure.
            While Not System.IO.File.Exists(PathPRG & "qr.jpg") And seg < 150000
                seg += 1
            End While

            ' File.Delete does not throw for a file that does not exist, so this line runs through
            ' on the timeout path.
            If seg >= 150000 Then
                System.IO.File.Delete(PathPRG & "qr.jpg")
                Return False
            End If

            Return True
        Catch
            PROCESAR_ERROR("GENERAR_QR", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes FEAFIP.cache from PathPRG when present. Returns True also when there is nothing to
    ''' delete, and False, after a message box, when the deletion throws.
    ''' </summary>
    Public Function BORRAR_CACHE_AFIP() As Boolean
        Try
            If File.Exists(PathPRG & "FEAFIP.cache") Then
                File.Delete(PathPRG & "FEAFIP.cache")
            End If

            Return True
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs only when system parameter FAC_MODO is 'P'. It writes command '3' to FE/CMD, clears
    ''' FE/CMD1, starts the helper through ProcessHelper.ManejarProcesoVELNEVEX and polls FE/CMD1 in
    ''' config.ini until it is non-empty, then shows that value. After 300000 reads it gives up with
    ''' a timeout message. No value is assigned to the result.
    ''' </summary>
    Public Function TEST_ARCA()
        If PARAMETRO_SISTEMA("FAC_MODO") = "P" Then
            Dim myConfig As KRN_INI.ArchivosIni
            Dim cont As Integer = 0

            myConfig = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

            myConfig.WriteString("FE", "CMD", "3")
            myConfig.WriteString("FE", "CMD1", "")

            ProcessHelper.ManejarProcesoVELNEVEX()

            ' CMD1 was blanked before the helper started, so any non-empty value read here was
            ' written after this command was issued.
            While myConfig.GetString("FE", "CMD1", "") = ""
                cont += 1
                If cont > 300000 Then MsgBox("supero el tiempo de espera....") : GoTo salir
            End While

            MsgBox(myConfig.GetString("FE", "CMD1", ""))

            myConfig = Nothing

        End If
salir:
    End Function

    ''' <summary>
    ''' Same handshake as TEST_ARCA, but with command '4', the point of sale in FE/CMD1 and PFX in
    ''' FE/CMD2. The reply is awaited in FE/CAE, which is blanked first so an old value is not taken
    ''' as the answer.
    ''' </summary>
    Public Function TEST_FE(PuntoVenta As Integer, PFX As String)
        If PARAMETRO_SISTEMA("FAC_MODO") = "P" Then
            Dim myConfig As KRN_INI.ArchivosIni
            Dim cont As Integer = 0

            myConfig = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

            myConfig.WriteString("FE", "CAE", "")
            myConfig.WriteString("FE", "CMD", "4")
            myConfig.WriteString("FE", "CMD1", PuntoVenta)
            myConfig.WriteString("FE", "CMD2", PFX)


            ProcessHelper.ManejarProcesoVELNEVEX()

            While myConfig.GetString("FE", "CAE", "") = ""
                cont += 1
                If cont > 300000 Then MsgBox("supero el tiempo de espera....") : GoTo salir
            End While

            MsgBox(myConfig.GetString("FE", "CAE", ""))

            myConfig = Nothing

        End If
salir:
    End Function

    ''' <summary>
    ''' Voucher data as read from [VISTA CP] by DEVOLUCION_DETALLE_CP: dates, document numbers and
    ''' codes are kept as text, amounts as Double.
    ''' </summary>
    Public Structure CpFE
        Dim Talonario As String
        Dim Tc As String
        Dim Fecha As String
        Dim Vencimiento As String
        Dim TI As String

        Dim Iva As Double
        Dim Gravado As Double
        Dim Total As Double
        Dim Subtotal As Double
        Dim Exento As Double
        Dim PibProv As Double
        ''' <summary>
        ''' Not filled by DEVOLUCION_DETALLE_CP.
        ''' </summary>
        Dim CoefPibProv As Double

        Dim DNI As String
        Dim CondIva As String

        Dim CUIT As String
        Dim Letra As String
        Dim NroComprobante As Double
    End Structure

    ''' <summary>
    ''' Voucher as the service reports it. CONFIRMAR_CMP_AFIP fills NumeroFC, CAE, Fecha,
    ''' Vencimiento and Total, with numbers as Str text carrying a leading space. Identificador,
    ''' IVA, Neto and Tributos are not filled in this module.
    ''' </summary>
    Public Structure CpFeAFIP
        Dim NumeroFC As String
        Dim CAE As String
        Dim Fecha As String
        Dim Identificador As String
        Dim IVA As String
        Dim Neto As String
        Dim Total As String
        Dim Tributos As String
        Dim Vencimiento As String
    End Structure

End Module
