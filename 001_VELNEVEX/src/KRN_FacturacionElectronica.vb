' Requests, looks up and numbers electronic vouchers through the ARCA invoicing web service using
' the LANDELIX wsfev1 client, then writes the granted number back into the CP and CTACTE tables.
' Every method that logs in first calls INICIAR_FE, which chooses testing or production endpoints,
' reads the certificate path from config.ini and sets the issuer CUIT on the shared client.
' GENERAR_CAE drives the main path: it normalizes amounts, loads voucher, associated-voucher,
' optional-field, VAT and tax data into that shared client, and sets the class-level TipoComp. It
' then calls AUTORIZAR_FE, which reads that TipoComp and confirms the granted CAE through
' CONSULTAR_CAE3. Outcomes are reported mainly through public fields such as StatusFE, ErrorFE,
' feCAE, feVencimientoCAE, feNro and ProxNroFE, with some failures also shown in message boxes.
Imports LANDELIX

Public Class KRN_FacturacionElectronica
    ''' <summary>
    ''' When True, INICIAR_FE selects the testing endpoints and takes the client out of production
    ''' mode. Set it before calling any method that runs INICIAR_FE, because the mode is fixed at
    ''' that moment.
    ''' </summary>
    Public modoPruebas As Boolean = False
    ''' <summary>
    ''' Certificate file path taken from the FE/PATHPFX key of config.ini by INICIAR_FE ("?" is the
    ''' default argument) and passed to every login except the two certificate tests, which receive
    ''' their own path.
    ''' </summary>
    Public DirectorioCertificado As String ' D:\Datos\Sistemas - Archivos de Inicio\Certificados\certificado-arca.pfx
    ''' <summary>
    ''' Certificate password set by INICIAR_FE and passed to every login, including the certificate
    ''' tests.
    ''' </summary>
    Public ClavePFX As String
    Public DirectorioCRT As String ' D:\Datos\Sistemas - Archivos de Inicio\Certificados\certificado-arca.crt
    Public DirectorioKEY As String ' D:\Datos\Sistemas - Archivos de Inicio\Certificados\certificado-arca.key
    Public feCAEControl As String 'SN del Comprobante a verificar la instrumentación
    Public feVencimientoCAEControl As String 'SN del Comprobante a verificar la instrumentación
    Public StatusFEControl As String ' Estado del control del CP a facturar: "OK", "Error"
    ''' <summary>
    ''' Set to "Error" only by the exception handler of VER_CMP_AFIP_INGRESADO.
    ''' </summary>
    Public ErrorFEControl As String
    ''' <summary>
    ''' Set by GENERAR_CAE from FE/EMITE in config.ini: True only when the value is exactly "S".
    ''' </summary>
    Public FacturacionElectronica As Boolean ' Dice si se debe o no instrumentar
    ''' <summary>
    ''' Authorization code of the last request or lookup. AUTORIZAR_FE clears it before sending;
    ''' CONSULTAR_CAE3 compares it with the service's value and blanks it when they differ.
    ''' </summary>
    Public feCAE As String 'SN del Comprobante a verificar la instrumentación
    ''' <summary>
    ''' Its text format depends on the last writer: AUTORIZAR_FE stores a Date converted to text in
    ''' the current culture, while CONSULTAR_CAE3 (on a match) and CONSULTAR_CAE2 store the
    ''' service's raw yyyyMMdd text.
    ''' </summary>
    Public feVencimientoCAE As String ' Fecha de Vencimiento del SN del Comprobante a verificar la instrumentación
    ''' <summary>
    ''' Numeric voucher code shared by GENERAR_CAE, which sets it through DEVOLVER_COD_COMPROBANTE
    ''' and SETEAR_TIPO_COMPROBANTE, and AUTORIZAR_FE, which only reads it. The two numbering
    ''' methods declare a local TipoComp and leave this field untouched.
    ''' </summary>
    Dim TipoComp As Integer
    ''' <summary>
    ''' Number being issued: the last number the service reports plus one. GENERAR_CAE sets it
    ''' before loading the voucher, AUTORIZAR_FE passes it to CONSULTAR_CAE3, and it becomes NRO and
    ''' the reference suffix in CP.
    ''' </summary>
    Public feNro As Double  'Número de Factura
    Private mErrorDesc As String
    ''' <summary>
    ''' One client instance serves every method. GENERAR_CAE resets it before loading voucher data,
    ''' and CERRAR_FE resets it again after authorization or on abort.
    ''' </summary>
    Dim wsfev1 As New LANDELIX.BIWSFEV1
    Private mFECAEResponse As LANDELIX.wsfev1.FECAEResponse
    ''' <summary>
    ''' Human-readable outcome: empty after INICIAR_FE, then "Aprobado", a CAE summary or an error
    ''' message. In several failure paths ErrorFE holds just "Error" while the message is here.
    ''' </summary>
    Public StatusFE As String ' Estado de la instrumentación del CP a facturar: "OK", "Error"
    Public ErrorFE As String
    Dim mCuitCliente As Long ' CUIT del Cliente
    ''' <summary>
    ''' Customer name of the current CP, looked up by GENERAR_CAE and reused to get the VAT
    ''' condition, the FCE scheme and the customer ID.
    ''' </summary>
    Private EntidadReceptor As String
    ''' <summary>
    ''' Filled by DEVOLUCION_DETALLE_CP from a single [VISTA CP] row; CoefPibProv is not read there
    ''' and keeps its previous value.
    ''' </summary>
    Public mCpFE As CpFE ' Comprobante a facturar electrónicamente
    ''' <summary>
    ''' Number text from the numbering methods: OBTENER_NUMERACION_FE stores the last number plus
    ''' one, while OBTENER_ULTIMA_NUMERACION_FE and the certificate tests store the last number
    ''' itself; "0" after an exception.
    ''' </summary>
    Public ProxNroFE As String
    Public mCpFeAFIP As CpFeAFIP ' DATOS DEL WEBSERVICE
    ''' <summary>
    ''' Authentication and invoicing endpoints, both chosen by INICIAR_FE from modoPruebas.
    ''' </summary>
    Public URLWSAA As String
    Public URLWSW As String

    ''' <summary>
    ''' Prepares the shared client for one session: endpoints and certificate path according to
    ''' modoPruebas, production mode, the issuer CUIT, and cleared StatusFE and ErrorFE. Because
    ''' callers run it right before login, a later call to INICIAR_FE wipes any status set by an
    ''' earlier step.
    ''' </summary>
    Public Sub INICIAR_FE()
        ' PathPRG is concatenated directly with the file name, so it must end with a path
        ' separator.
        Dim mConfig As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        If modoPruebas Then
            URLWSAA = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms"
            URLWSW = "https://wswhomo.afip.gov.ar/wsfev1/service.asmx"
            ' Both modes read the same FE/PATHPFX key, so switching modoPruebas alone keeps the
            ' same certificate file.
            DirectorioCertificado = mConfig.GetString("FE", "PATHPFX", "?")
            ClavePFX = "CLAVE_PFX_PLACEHOLDER"
        Else
            URLWSAA = "https://wsaa.afip.gov.ar/ws/services/LoginCms"
            URLWSW = "https://servicios1.afip.gov.ar/wsfev1/service.asmx"
            DirectorioCertificado = mConfig.GetString("FE", "PATHPFX", "?")
            ClavePFX = "CLAVE_PFX_PLACEHOLDER"
        End If
        mConfig = Nothing
        ' Production mode is simply the opposite of modoPruebas.
        wsfev1.ModoProduccion = IIf(modoPruebas, False, True)
        ' The CUIT system parameter is stored with hyphens; they are removed before conversion, so
        ' "NN-NNNNNNNN-N" becomes an 11-digit number. A non-numeric parameter makes CDbl throw.
        wsfev1.CUIT = CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", ""))
        StatusFE = ""
        ErrorFE = ""
    End Sub

    Public Sub CERRAR_FE()
        ' Errors from reset are ignored so this can be called from failure and exception paths.
        On Error Resume Next
        wsfev1.reset()
    End Sub

    Public ReadOnly Property ErrorDesc As String
        Get
            ErrorDesc = mErrorDesc
        End Get
    End Property

    ''' <summary>
    ''' One voucher as read from [VISTA CP] by DEVOLUCION_DETALLE_CP; dates are kept as text and
    ''' amounts as Double.
    ''' </summary>
    Public Structure CpFE
        Public Talonario As String
        Public Tc As String
        Public Fecha As String
        Public Vencimiento As String
        Public TI As String
        Public Iva As Double
        Public Gravado As Double
        Public Total As Double
        Public Subtotal As Double
        Public Exento As Double
        Public PibProv As Double
        Public CoefPibProv As Double
        Public DNI As String
        Public CondIva As String
        Public CUIT As String
        Public Letra As String
        Public NroComprobante As Double
    End Structure

    Public Structure CpFeAFIP
        Public NumeroFC As String
        Public CAE As String
        Public Fecha As String
        Public Identificador As String
        Public IVA As String
        Public Neto As String
        Public Total As String
        Public Tributos As String
        Public Vencimiento As String
    End Structure

    ''' <summary>
    ''' Computes the next number for a point of sale and voucher type. It maps the type to its code,
    ''' logs in, reads the last number issued and adds one, leaving the result in feNro and
    ''' ProxNroFE; if the last FCA was 41, ProxNroFE becomes "42". A login failure shows a message
    ''' box, a lookup failure stores the service error in ErrorFE, and any exception sets ProxNroFE
    ''' to "0" and ErrorFE to "Pendiente".
    ''' </summary>
    Public Function OBTENER_NUMERACION_FE(PtoVta As String, TipoComprobante As String) As Boolean
        'OBTIENE NUMERACION COMO SI INGRESARA EL PROXIMO NUMERO DE FACTURA AFIP  Devuelve True si no tiene error en el status
        Try
            Dim TipoComp As Integer
            ' DEVOLVER_COD_COMPROBANTE returns Object; assigning it to Integer converts it, so a
            ' numeric string passes through and an unknown name becomes 0.
            TipoComp = DEVOLVER_COD_COMPROBANTE(TipoComprobante)
            ' Cleared so a failed lookup does not leave a number from an earlier call in feNro.
            feNro = 0
            INICIAR_FE()
            If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") = True Then
                ' recuperaLastCMP writes the last issued number into feNro; on failure the method
                ' returns before ProxNroFE is changed.
                If Not wsfev1.recuperaLastCMP(PtoVta, TipoComp, feNro) Then
                    ErrorFE = wsfev1.ErrorDesc
                    Return False
                Else
                    feNro += 1
                End If
            Else
                MsgBox(wsfev1.ErrorDesc)
                Return False
            End If
            ProxNroFE = feNro.ToString
            Return True
        Catch ex As Exception
            ProxNroFE = "0"
            ErrorFE = "Pendiente"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets the class-level TipoComp from a short code and reports whether it was recognized.
    ''' Unlike DEVOLVER_COD_COMPROBANTE it accepts only the three- and four-letter codes, exact
    ''' case, with no long names or numbers. An unknown code sets TipoComp to 0 and records the
    ''' error in StatusFE and ErrorFE. GENERAR_CAE calls it just before AUTORIZAR_FE, so its value
    ''' is the one sent for authorization.
    ''' </summary>
    Private Function SETEAR_TIPO_COMPROBANTE(TipoComprobante As String) As Boolean
        Select Case TipoComprobante
            Case "FCA"
                TipoComp = 1
            Case "NDA"
                TipoComp = 2
            Case "NCA"
                TipoComp = 3
            Case "FCB"
                TipoComp = 6
            Case "NDB"
                TipoComp = 7
            Case "NCB"
                TipoComp = 8
            Case "FCC"
                TipoComp = 11
            Case "NDC"
                TipoComp = 12
            Case "NCC"
                TipoComp = 13
            Case "FCM"
                TipoComp = 51
            Case "NDM"
                TipoComp = 52
            Case "NCM"
                TipoComp = 53
            Case "FCEA" 'Factura de Crédito Electrónica A
                TipoComp = 201
            Case "NDEA"
                TipoComp = 202
            Case "NCEA"
                TipoComp = 203
            Case "FCEB"
                TipoComp = 206
            Case "NDEB"
                TipoComp = 207
            Case "NCEB"
                TipoComp = 208
            Case "FCEC" 'Factura de Crédito Electrónica C
                TipoComp = 211
            Case "NDEC"
                TipoComp = 212
            Case "NCEC"
                TipoComp = 213
            Case Else
                TipoComp = 0
                StatusFE = "Error"
                ErrorFE = "No es un tipo de comprobante válido"
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Confirms a just-granted authorization by querying the voucher and returning True only when
    ''' the service's code and due date equal feCAE and feVencimientoCAE. On a match it stores the
    ''' raw yyyyMMdd due date and a readable summary in StatusFE; on a mismatch it blanks both
    ''' fields. A login failure shows the error and returns False.
    ''' </summary>
    Public Function CONSULTAR_CAE3(CodComprobante As Integer, NroComprobante As Integer, Cuit As Double, PuntoVenta As Integer) As Boolean
        INICIAR_FE()
        If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") Then
            Dim CodAutorizacion As String = ""
            Dim FchVto As String = ""
            Dim Consulta As New LANDELIX.wsfev1.FECompConsultaResponse 'Variable auxiliar para guardar la consulta
            ' CmpConsultar fills Consulta; the call counts as successful only when
            ' wsfev1.ErrorDesc is empty, otherwise the error is shown and the local code and date
            ' stay empty.
            wsfev1.CmpConsultar(CodComprobante, PuntoVenta, NroComprobante, Consulta)
            If wsfev1.ErrorDesc = "" Then
                CodAutorizacion = Consulta.ResultGet.CodAutorizacion
                FchVto = Consulta.ResultGet.FchVto
            Else
                MsgBox(wsfev1.ErrorDesc)
            End If
            If Consulta.ResultGet Is Nothing Then
                Return False
            ElseIf feCAE <> CodAutorizacion Or CDate(feVencimientoCAE) <> CDate(DateTime.ParseExact(FchVto, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")) Then
                feCAE = ""
                feVencimientoCAE = ""
                Return False
            Else
                feCAE = Consulta.ResultGet.CodAutorizacion
                feVencimientoCAE = Consulta.ResultGet.FchVto
                StatusFE = "C.A.E. N° " & feCAE & " - C.A.E. Vto. " & DateTime.ParseExact(feVencimientoCAE, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                Return True
            End If
        Else
            MsgBox(wsfev1.ErrorDesc)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads one voucher row by ID_CP into mCpFE with a parameterized query and returns True when
    ''' exactly one row was read. Zero rows return False. An exception, for example a DBNull
    ''' assigned to a String or Double field, returns False and may leave mCpFE partly filled.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_CP(IdCP As String) As Boolean
        Dim mConSql As New Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim EnDetalleCP As New DataSet
        Try
            Dim mSQL As String = "Select ID_CP,TALONARIO,TC,FECHA,FECHA_VENC,IVA,TI,GRAVADO,TOTAL,SUBTOTAL,EXENTO,PER_IB_PCIA,COND_IVA,CUIT,DNI,LETRA,NRO" _
                & " from [VISTA CP] where ID_CP=@IdCP"
            Dim mCmdDetalleCP As New Data.SqlClient.SqlCommand(mSQL, mConSql)
            mCmdDetalleCP.Parameters.AddWithValue("@IdCP", IdCP)
            Dim mDaDetalleCP As Data.Common.DbDataAdapter = New Data.SqlClient.SqlDataAdapter(mCmdDetalleCP)
            ' Fill opens the closed connection for the query and closes it again afterwards.
            mDaDetalleCP.Fill(EnDetalleCP)
            Dim mDtDetalleCP As DataTable = EnDetalleCP.Tables(0)
            ' Zero rows leave mCpFE unchanged and the method returns False.
            If mDtDetalleCP.Rows.Count = 1 Then
                ' TALONARIO is passed through MASCARA_CEROS with width 4 before being stored.
                mCpFE.Talonario = USR_SQL.MASCARA_CEROS(mDtDetalleCP.Rows(0)("TALONARIO").ToString, 4)
                With mCpFE
                    .Tc = mDtDetalleCP.Rows(0)("TC").ToString
                    ' Fecha and Vencimiento are String fields, so the date columns are converted
                    ' to text in the current culture.
                    .Fecha = mDtDetalleCP.Rows(0)("FECHA")
                    .Vencimiento = mDtDetalleCP.Rows(0)("FECHA_VENC")
                    .TI = mDtDetalleCP.Rows(0)("TI")
                    .Iva = mDtDetalleCP.Rows(0)("IVA")
                    .Gravado = mDtDetalleCP.Rows(0)("GRAVADO")
                    .Total = mDtDetalleCP.Rows(0)("TOTAL")
                    .Subtotal = mDtDetalleCP.Rows(0)("SUBTOTAL")
                    .Exento = mDtDetalleCP.Rows(0)("EXENTO")
                    .PibProv = mDtDetalleCP.Rows(0)("PER_IB_PCIA")
                    .TI = mDtDetalleCP.Rows(0)("TI")
                    .DNI = mDtDetalleCP.Rows(0)("DNI")
                    .CondIva = mDtDetalleCP.Rows(0)("COND_IVA")
                    .CUIT = mDtDetalleCP.Rows(0)("CUIT")
                    .Letra = mDtDetalleCP.Rows(0)("LETRA")
                    .NroComprobante = mDtDetalleCP.Rows(0)("NRO")
                End With
            ElseIf mDtDetalleCP.Rows.Count > 1 Then
                Stop
            Else
                Return False
            End If
            mDtDetalleCP = Nothing
            EnDetalleCP = Nothing
            mConSql.Close()
            mConSql = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps a voucher type to its numeric service code, returned as Object. Numeric input comes
    ''' back unchanged as the original string; long names and short codes are matched after ToUpper,
    ''' so "nota de crédito b" gives 8 and "FCEA" gives 201; anything else gives 0. Callers convert
    ''' the result when assigning it to an Integer or passing it on.
    ''' </summary>
    Public Function DEVOLVER_COD_COMPROBANTE(TipoComprobante As String) As Object
        Dim CodComp As Integer = 0
        If IsNumeric(TipoComprobante) Then
            Return TipoComprobante
        Else
            Select Case TipoComprobante.ToUpper
                Case "FACTURA A", "FCCA", "FCA"
                    CodComp = 1
                Case "NOTA DE DÉBITO A", "NDCA", "NDA"
                    CodComp = 2
                Case "NOTA DE CRÉDITO A", "NCCA", "NCA"
                    CodComp = 3
                Case "FACTURA B", "FCCB", "FCB"
                    CodComp = 6
                Case "NOTA DE DÉBITO B", "NDCB", "NDB"
                    CodComp = 7
                Case "NOTA DE CRÉDITO B", "NCCB", "NCB"
                    CodComp = 8
                Case "FACTURA C", "FCCC", "FCC"
                    CodComp = 11
                Case "NOTA DE DÉBITO C", "NDCC", "NDC"
                    CodComp = 12
                Case "NOTA DE CRÉDITO C", "NCCC", "NCC"
                    CodComp = 13
                Case "FACTURA M", "FCCM", "FCM"
                    CodComp = 51
                Case "NOTA DE DÉBITO M", "NDCM", "NDM"
                    CodComp = 52
                Case "NOTA DE CRÉDITO M", "NCCM", "NCM"
                    CodComp = 53
                Case "FCE FACTURA A", "FCEA"
                    CodComp = 201
                Case "FCE FACTURA B", "FCEB"
                    CodComp = 206
                Case "FCE FACTURA C"
                    CodComp = 211
                Case "FCE NOTA DE DÉBITO A", "NDEA"
                    CodComp = 202
                Case "FCE NOTA DE DÉBITO B", "NDEB"
                    CodComp = 207
                Case "FCE NOTA DE DÉBITO C", "NDEC"
                    CodComp = 212
                Case "FCE NOTA DE CRÉDITO A", "NCEA"
                    CodComp = 203
                Case "FCE NOTA DE CRÉDITO B", "NCEB"
                    CodComp = 208
                ' FCEC is matched here with the same code as the long name "FCE FACTURA C".
                Case "FCEC"
                    CodComp = 211
                Case "FCE NOTA DE CRÉDITO C", "NCEC"
                    CodComp = 213
                Case Else
                    CodComp = 0
            End Select
        End If
        Return CodComp
    End Function

    ''' <summary>
    ''' Reports the last number issued, without adding one, in ProxNroFE and sets ErrorFE to "OK".
    ''' Unlike OBTENER_NUMERACION_FE it reads the number into an unsigned 64-bit variable and
    ''' records a login failure in ErrorFE instead of a message box; exceptions give "0" and
    ''' "Pendiente".
    ''' </summary>
    Public Function OBTENER_ULTIMA_NUMERACION_FE(PtoVta As String, TipoComprobante As String) As Boolean
        Dim NumCp As System.UInt64
        Try
            INICIAR_FE()
            Dim TipoComp As Integer
            TipoComp = DEVOLVER_COD_COMPROBANTE(TipoComprobante)
            If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") = True Then
                If wsfev1.recuperaLastCMP(PtoVta, TipoComp, NumCp) Then
                    ProxNroFE = NumCp
                    ErrorFE = "OK"
                Else
                    ErrorFE = wsfev1.ErrorDesc
                    Return False
                End If
            Else
                ErrorFE = wsfev1.ErrorDesc
                Return False
            End If
            Return True
        Catch ex As Exception
            ProxNroFE = "0"
            ErrorFE = "Pendiente"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up an issued voucher and returns its data through the ByRef arguments, with yyyyMMdd
    ''' dates rewritten as dd/MM/yyyy and the document type turned into a label. The feCAE and
    ''' feVencimientoCAE parameters shadow the class fields, which stay unchanged. True is returned
    ''' for an approved voucher and also when the reply is empty or lacks voucher data, with ErrorFE
    ''' explaining; False for any other result, a login failure or an exception.
    ''' </summary>
    Public Function VER_CMP_AFIP_INGRESADO(ByVal TipoComprobante As String, ByVal NroComprobante As String, ByVal PuntoVenta As Integer,
                                           ByRef feCAE As String, ByRef feVencimientoCAE As String, ByRef TotalComp As Double, ByRef FechaComprobante As String,
                                           ByRef FechaVencimiento As String, ByRef Documento As String) As Boolean
        Try
            INICIAR_FE()
            Dim wsTipoComp As Integer = DEVOLVER_COD_COMPROBANTE(TipoComprobante)
            If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") = True Then
                wsfev1.reset()
                Dim mConsulta As New LANDELIX.wsfev1.FECompConsultaResponse 'Variable auxiliar para guardar la consulta
                wsfev1.CmpConsultar(wsTipoComp, PuntoVenta, NroComprobante, mConsulta)
                If mConsulta Is Nothing Then
                    ErrorFE = "No se recibió respuesta del servicio"
                    Return True
                ElseIf mConsulta.ResultGet Is Nothing Then
                    ErrorFE = "La respuesta no contiene datos del comprobante: " & wsfev1.ErrorDesc
                    Return True
                ElseIf mConsulta.ResultGet.Resultado = "A" Then 'Resultado aprobado
                    feCAE = mConsulta.ResultGet.CodAutorizacion
                    feVencimientoCAE = mConsulta.ResultGet.FchVto
                    ' The yyyyMMdd text is reordered into dd/MM/yyyy by position, which requires
                    ' at least 8 characters, as below; an empty payment due date (goods) stays empty.
                    feVencimientoCAE = feVencimientoCAE.Substring(6, 2) & "/" & feVencimientoCAE.Substring(4, 2) & "/" & feVencimientoCAE.Substring(0, 4)
                    ' The voucher date below is reordered by position in the same way as the CAE
                    ' due date.
                    TotalComp = mConsulta.ResultGet.ImpTotal
                    FechaComprobante = mConsulta.ResultGet.CbteFch
                    FechaComprobante = FechaComprobante.Substring(6, 2) & "/" & FechaComprobante.Substring(4, 2) & "/" & FechaComprobante.Substring(0, 4)
                    FechaVencimiento = mConsulta.ResultGet.FchVtoPago
                    If FechaVencimiento <> "" Then FechaVencimiento = FechaVencimiento.Substring(6, 2) & "/" & FechaVencimiento.Substring(4, 2) & "/" & FechaVencimiento.Substring(0, 4)
                    ' Only these document codes set Documento, for example code 96 gives "DNI "
                    ' followed by the number; any other code leaves the caller's value.
                    Select Case mConsulta.ResultGet.DocTipo
                        Case 80
                            Documento = "CUIT " & mConsulta.ResultGet.DocNro
                        Case 87
                            Documento = "CDI " & mConsulta.ResultGet.DocNro
                        Case 91
                            Documento = "CI Extranjera " & mConsulta.ResultGet.DocNro
                        Case 94
                            Documento = "Pasaporte " & mConsulta.ResultGet.DocNro
                        Case 96
                            Documento = "DNI " & mConsulta.ResultGet.DocNro
                        Case 99
                            Documento = "Otro " & mConsulta.ResultGet.DocNro
                    End Select
                    Return True
                Else
                    ' A result other than "A" shows the service error and leaves every ByRef
                    ' argument unchanged.
                    MsgBox(wsfev1.ErrorDesc)
                    Return False
                End If
            End If
            ' Reached only when login fails, since every branch inside the login block returns.
            ErrorFE = wsfev1.ErrorDesc
            Return False
        Catch ex As Exception
            ' The exception message goes to StatusFE, is shown to the user, and the client is
            ' reset.
            ErrorFEControl = "Error"
            StatusFE = ex.Message
            MsgBox(StatusFE)
            CERRAR_FE()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends the voucher already loaded into the client using the class-level TipoComp, so
    ''' GENERAR_CAE must have added the data and set TipoComp first. On an "A" result it stores the
    ''' code and due date and asks CONSULTAR_CAE3 to confirm them against the service for feNro. A
    ''' rejection shows the first observation, and exceptions are swallowed into False. feCAE and
    ''' feVencimientoCAE are cleared first so a failure never leaves an older authorization behind.
    ''' </summary>
    Public Function AUTORIZAR_FE(PtoVta As String, TipoComprobante As String) As Boolean
        Dim Resultado As String = ""
        Dim CodAutorizacion As String = ""
        Dim FchVto As Date
        feCAE = ""
        feVencimientoCAE = ""
        Try
            ' Lets the window process pending messages before the blocking service call.
            System.Windows.Forms.Application.DoEvents()
            If (wsfev1.autorizar(PtoVta, TipoComp)) Then
                ' Index 0 reads the first voucher in the reply.
                wsfev1.autorizarRespuesta(0, CodAutorizacion, FchVto, Resultado)
                If Resultado = "A" Then
                    feCAE = CodAutorizacion
                    ' The Date becomes text in the current culture, which CONSULTAR_CAE3 reads
                    ' back with CDate for its comparison.
                    feVencimientoCAE = FchVto
                    ' CONSULTAR_CAE3 runs INICIAR_FE and logs in again, which clears StatusFE and
                    ' ErrorFE; on a match it overwrites the values stored just above with the
                    ' service's own values.
                    If CONSULTAR_CAE3(TipoComp, feNro, Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", ""), PtoVta) Then
                    Else
                        ErrorFE = "Error"
                        StatusFE = "El CAE sugerido por el sistema no corresponde al otorgado por ARCA."
                        Return False
                    End If
                Else
                    ' StatusFE and ErrorFE are not set in this branch; only the observation is
                    ' shown.
                    MsgBox(wsfev1.autorizarRespuestaObs(0))
                    Return False
                End If
            Else
                ErrorFE = "Error"
                StatusFE = wsfev1.ErrorDesc
                Return False
            End If
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Looks up a voucher and loads its CAE and due date into feCAE and feVencimientoCAE without
    ''' comparing them, ending with the readable CAE summary in StatusFE. If the reply has no
    ''' ResultGet, reading ImpTotal throws and the handler sets ErrorFE to "Error" with the
    ''' exception message in StatusFE. A login failure sets only ErrorFE.
    ''' </summary>
    Public Function CONSULTAR_CAE2(CodComprobante As String, NroComprobante As String, Cuit As Double, PuntoVenta As Integer) As Boolean
        Try
            INICIAR_FE()
            If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") Then
                Dim Consulta As New LANDELIX.wsfev1.FECompConsultaResponse 'Variable auxiliar para guardar la consulta
                wsfev1.CmpConsultar(CodComprobante, PuntoVenta, NroComprobante, Consulta)
                If IsNothing(Consulta.ResultGet.ImpTotal) Then
                    ErrorFE = "Error"
                    StatusFE = wsfev1.ErrorDesc
                    Return False
                Else
                    StatusFE = "Aprobado"
                    ErrorFE = ""
                    feCAE = Consulta.ResultGet.CodAutorizacion
                    feVencimientoCAE = Consulta.ResultGet.FchVto
                    StatusFE = "C.A.E. N° " & feCAE & " - C.A.E. Vto. " & DateTime.ParseExact(feVencimientoCAE, "yyyyMMdd", System.Globalization.DateTimeFormatInfo.InvariantInfo).ToString("dd/MM/yyyy")
                    Return True
                End If
            Else
                ErrorFE = "Error"
                Return False
            End If
        Catch ex As Exception
            ErrorFE = "Error"
            StatusFE = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the customer's VAT condition by name from [VISTA ENTIDADES] and maps it to the
    ''' receiver code sent with the voucher: "Consumidor Final" gives 5 and "Monotributo" 6. An
    ''' unknown or missing condition gives -1. The name is upper-cased and trimmed, and any single
    ''' quote is doubled so it cannot end the SQL literal.
    ''' </summary>
    Public Function DEVOLVER_CONDICION_IVA(Entidad As String) As Integer
        Select Case USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,COND_IVA from [VISTA ENTIDADES] where ENTIDAD='" & Replace(Entidad.ToUpper.Trim, "'", "''") & "' AND TIPO_ENTIDAD='Cliente'", "COND_IVA")
            Case "Responsable Inscripto"
                Return 1
            Case "Responsable No Inscripto"
                Return 2
            Case "Consumidor Final"
                Return 5
            Case "Exento"
                Return 4
            Case "Monotributo"
                Return 6
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Checks a certificate by logging in with the PFX path given and reading the last FCA number
    ''' (code 1) for the point of sale. Success leaves that number in ProxNroFE and "OK" in ErrorFE;
    ''' only the PFX path reaches login.
    ''' </summary>
    Public Function TEST_CERTIFICADO(PtoVta As String, CRT As String, KEY As String, PFX As String) As Boolean
        Dim NumCp As System.UInt64
        Try
            INICIAR_FE()
            If wsfev1.login(PFX, ClavePFX, "wsfe") = True Then
                If wsfev1.recuperaLastCMP(PtoVta, 1, NumCp) Then
                    ProxNroFE = NumCp
                    ErrorFE = "OK"
                Else
                    ErrorFE = wsfev1.ErrorDesc
                    Return False
                End If
            Else
                ErrorFE = wsfev1.ErrorDesc
                Return False
            End If
            Return True
        Catch ex As Exception
            ProxNroFE = "0"
            ErrorFE = "Pendiente"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds, authorizes and records one electronic voucher for the CP identified by
    ''' USR_VariablesGlobalesProyecto.IdComprobante. It reads the emission and FCE settings, adjusts
    ''' the net by letter, maps currency, document type and concept to service codes, logs in and
    ''' takes the last number plus one as feNro. It then loads the voucher, any associated voucher,
    ''' FCE optional fields, VAT lines and the provincial perception into the client. After
    ''' AUTORIZAR_FE succeeds it replaces the CP and CTACTE references that end in number 0 with
    ''' ones ending in feNro.
    ''' </summary>
    Public Function GENERAR_CAE(ByVal PtoVta As String, ByVal TipoConceptoComprobante As String, ByVal TipoComprobante As String, ByVal FechaComprobante As String,
                                ByVal FechaVencimiento As String, ByVal TasaIva As String, ByVal ImporteIva As Double, ByVal ImporteNeto As Double, ByVal ImporteTotal As Double,
                                ByVal ImporteSubTotal As Double, ByVal ImporteExento As Double, ByVal ImportePIB As Double, ByVal AlicuotaPIB As Double,
                                ByVal Moneda As String, ByVal Letra As String, ByVal NroComprobante As Double,
                                ByVal TipoDocumento As String, ByVal NroDocumento As String) As Boolean

        ' Point of sale (TAL_REFNC) and number (NRO_REFNC) of the voucher this CP refers to,
        ' passed through MASCARA_CEROS with widths 4 and 8; the note branches below use both to
        ' build the reference and the associated-voucher data.
        Dim Talonario As String = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "TAL_REFNC", USR_VariablesGlobalesProyecto.IdComprobante, False), 4)
        Dim mNC_Ref As String = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "NRO_REFNC", USR_VariablesGlobalesProyecto.IdComprobante, False), 8)
        '-----------------------------------------------------
        'HAGO ESTO EN CASO DE NO PUDIERA INSTRUMENTAR ARCA
        '-----------------------------------------------------
        Dim mConfig As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        ' Any value other than "S", including the "?" default for a missing key, sets the flag to
        ' False.
        If mConfig.GetString("FE", "EMITE", "?") = "S" Then
            FacturacionElectronica = True
        Else
            FacturacionElectronica = False
        End If
        '-----------------------------------------------------------------
        'Datos para el Comprobante de Crédito Electrónico MiPyME (FCE)
        '-----------------------------------------------------------------
        USR_VariablesGlobalesProyecto.SituacionFCE = USR_SQL.PARAMETRO_SISTEMA("FCE_SITUACION")
        USR_VariablesGlobalesProyecto.CbuFCE = USR_SQL.PARAMETRO_SISTEMA("FCE_CBU")
        USR_VariablesGlobalesProyecto.MontoFCE = USR_SQL.PARAMETRO_SISTEMA("FCE_MONTO")
        '--------------------------------------------------------------------------------------
        'Para obtener la situación vigente consultar la información del entorno de testing:
        '--------------------------------------------------------------------------------------
        If USR_VariablesGlobalesProyecto.SituacionFCE = "E" Or USR_VariablesGlobalesProyecto.SituacionFCE = "A" Then 'Si es Emisor o Emisor Anual
            USR_VariablesGlobalesProyecto.EsEmisorFCE = True
        Else
            USR_VariablesGlobalesProyecto.EsEmisorFCE = False
        End If
        StatusFE = ""
        ErrorFE = ""
        '--------------------------------------------------------------------------------------------
        ' ASIGNO IVA/ NTO SEGUN TIPO DE letra
        '--------------------------------------------------------------------------------------------
        Select Case TipoComprobante
            ' On B letters the total includes VAT, so the net is what remains. For example, total
            ' 110.50, exempt 0 and VAT 10.50 (CP's IVA, at any rate) give a net of 100.00. C letters
            ' send the whole total as net. Other letters keep the arguments.
            Case "FCB", "NCB", "NDB"
                TasaIva = 21
                ImporteNeto = Math.Round(ImporteTotal - ImporteExento - ImporteIva, 2)
            Case "FCC", "NCC", "NDC" 'IIBB C
                ImporteNeto = Math.Round(ImporteTotal, 2)
        End Select
        '-----------------------------------------------------------------
        ' SETEO EL RESTO DE LOS PARAMETROS OBLIGATORIOS (MONEDA)
        '<------------------------------------------------------------------------------------------
        Dim MonCotiz As Double
        ' The exchange rate sent with the currency code; "PES" gives 1.
        Select Case Moneda
            Case "PES"
                MonCotiz = 1
            Case "DOL"
                Stop
                MonCotiz = 1
            Case Else
                Stop
        End Select
        '----------------------------------------------------------------------
        ' DETERMINO EL TIPO DE DOCUMENTO Y EL TIPO DE CONCEPTO
        '<------------------------------------------------------------------------
        Dim TipDocumento As Integer
        ' Document codes: "CUIT" 80, "DNI" 96, anything else 99, the same codes
        ' VER_CMP_AFIP_INGRESADO labels as CUIT, DNI and Otro.
        Select Case TipoDocumento
            Case "CUIT"
                TipDocumento = 80
            Case "DNI"
                TipDocumento = 96
            Case Else
                TipDocumento = 99
        End Select
        Dim TipConcepto As Integer
        ' The concept text must match exactly, including spaces, slash and accents, to get codes 1
        ' to 4.
        Select Case TipoConceptoComprobante
            Case "Producto / Exportación definitiva de bienes"
                TipConcepto = 1
            Case "Servicios"
                TipConcepto = 2
            Case "Productos y Servicios"
                TipConcepto = 3
            Case "Otro"
                TipConcepto = 4
            Case Else
                Stop
        End Select
        'AUTORIZO ELECTRONICAMENTE------------------------------------------
        INICIAR_FE()
        If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") Then
            ' TipoComp is set here for the last-number lookup; SETEAR_TIPO_COMPROBANTE sets it
            ' again from the same text before authorization.
            TipoComp = DEVOLVER_COD_COMPROBANTE(TipoComprobante)
            ' IdComprobante is concatenated into the SQL, so it must be numeric.
            EntidadReceptor = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ENTIDAD from [VISTA CP] where ID_CP=" & USR_VariablesGlobalesProyecto.IdComprobante, "ENTIDAD")
            Dim UltimoNroFE As Double
            ' A failed lookup only shows a message; execution continues with UltimoNroFE as the
            ' call left it.
            If Not wsfev1.recuperaLastCMP(PtoVta, TipoComp, UltimoNroFE) Then
                MsgBox(wsfev1.ErrorDesc)
            End If
            ' Next number: a last issued number of 41 gives 42.
            UltimoNroFE += 1
            wsfev1.reset()
            Dim mCanMiSim As Boolean = False
            Dim mCondicionIva As Integer = DEVOLVER_CONDICION_IVA(EntidadReceptor)
            '------------------------------------
            ' Alimentamos el comprobante
            '------------------------------------
            feNro = UltimoNroFE
            '------------------------------------
            ' agregaFactura - DEFINITIVO
            '------------------------------------
            If USR_VariablesGlobalesProyecto.EsEmisorFCE Then
                ' FCE credit and debit notes send Nothing in place of the payment due date; FCE
                ' invoices and every non-FCE voucher send CDate(FechaVencimiento), which must then
                ' be a valid date.
                If TipoComprobante = "NCEA" Or TipoComprobante = "NCEB" Or TipoComprobante = "NCEC" Or TipoComprobante = "NCEM" Or TipoComprobante = "NDEA" Or TipoComprobante = "NDEB" Or TipoComprobante = "NDEC" Or TipoComprobante = "NDEM" Then
                    ' The same feNro fills both number positions, and the voucher date fills both
                    ' date arguments that follow the amounts.
                    wsfev1.agregaFactura(TipConcepto, TipDocumento, CDbl(NroDocumento),
                                        feNro, feNro, FechaComprobante,
                                        ImporteTotal, 0, ImporteNeto, ImporteExento, CDate(FechaComprobante),
                                        CDate(FechaComprobante), Nothing, Moneda, MonCotiz, mCanMiSim, mCondicionIva)
                Else
                    wsfev1.agregaFactura(TipConcepto, TipDocumento, CDbl(NroDocumento),
                                     feNro, feNro, FechaComprobante,
                                     ImporteTotal, 0, ImporteNeto, ImporteExento, CDate(FechaComprobante),
                                     CDate(FechaComprobante), CDate(FechaVencimiento), Moneda, MonCotiz, mCanMiSim, mCondicionIva)
                End If
            Else
                wsfev1.agregaFactura(TipConcepto, TipDocumento, CDbl(NroDocumento),
                                     feNro, feNro, FechaComprobante,
                                     ImporteTotal, 0, ImporteNeto, ImporteExento, CDate(FechaComprobante),
                                     CDate(FechaComprobante), CDate(FechaVencimiento), Moneda, MonCotiz, mCanMiSim, mCondicionIva)
            End If
            '--------------------------------------------------------------------------
            'CARGA DE DATOS AUXILIARES PARA NOTAS DE CREDITO (REF. FACTURAS)
            '--------------------------------------------------------------------------
            If TipoComprobante = "NDA" Or TipoComprobante = "NDB" Or TipoComprobante = "NDC" Or TipoComprobante = "NDM" Or TipoComprobante = "NCA" Or TipoComprobante = "NCB" Or TipoComprobante = "NCC" Or TipoComprobante = "NCM" Then
                Dim mTipoComp As Integer
                Dim mReferencia, mFecha As String
                mReferencia = ""
                Select Case Letra
                    Case "A"
                        mTipoComp = 1
                        mReferencia = "FCC-A-" & Talonario & "-" & mNC_Ref
                    Case "B"
                        mTipoComp = 6
                        mReferencia = "FCC-B-" & Talonario & "-" & mNC_Ref
                    Case "C"
                        mTipoComp = 11
                        mReferencia = "FCC-C-" & Talonario & "-" & mNC_Ref
                    Case "M"
                        mTipoComp = 51
                        mReferencia = "FCC-M-" & Talonario & "-" & mNC_Ref
                    Case Else
                        Stop
                End Select
                ' The date text returned by FORMATO_FECHA must be readable by CDate in the next
                ' call, or an exception leaves the method.
                mFecha = SIS_FuncionesGenerales.FORMATO_FECHA(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,FECHA FROM [CP] where REFERENCIA='" & mReferencia & "'", "FECHA"))
                ' The linked voucher's point of sale is Talonario (TAL_REFNC), as in the FCE branch
                ' below. CInt requires mNC_Ref to be numeric.
                wsfev1.agregaCbteAsoc(mTipoComp, Talonario, CInt(mNC_Ref), CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "")), CDate(mFecha))
            End If
            '--------------------------------------------------------------------------
            'CARGA DE PARÁMETROS OPCIONALES PARA LA FC ELECTRÓNICA (CBU DE DEBITOS)
            '--------------------------------------------------------------------------
            If USR_VariablesGlobalesProyecto.EsEmisorFCE = True Then
                ' FCE invoices send the issuer's CBU as optional field 2101.
                If TipoComprobante = "FCEA" Or TipoComprobante = "FCEB" Or TipoComprobante = "FCEC" Then 'agregaOpcional/crearCampoAux
                    wsfev1.agregaOpcional("2101", USR_VariablesGlobalesProyecto.CbuFCE)
                End If
                ' FCE notes reference the original FCE invoice in the same way, with the "FCE-"
                ' prefix and codes 201, 206 or 211, and must also state whether that invoice was
                ' accepted.
                If TipoComprobante = "NCEA" Or TipoComprobante = "NCEB" Or TipoComprobante = "NCEC" Or TipoComprobante = "NDEA" Or TipoComprobante = "NDEB" Or TipoComprobante = "NDEC" Then
                    Dim mTipoComp As Integer
                    Dim mReferencia, mFecha As String
                    mReferencia = 0
                    Select Case Letra
                        Case "A"
                            mTipoComp = 201
                            mReferencia = "FCE-A-" & Talonario & "-" & mNC_Ref
                        Case "B"
                            mTipoComp = 206
                            mReferencia = "FCE-B-" & Talonario & "-" & mNC_Ref
                        Case "C"
                            mTipoComp = 211
                            mReferencia = "FCE-C-" & Talonario & "-" & mNC_Ref
                        Case Else
                            Stop
                    End Select
                    mFecha = SIS_FuncionesGenerales.FORMATO_FECHA(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,FECHA FROM [CP] where REFERENCIA='" & mReferencia & "'", "FECHA"))
                    wsfev1.agregaCbteAsoc(mTipoComp, Talonario, CInt(mNC_Ref), CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "")), CDate(mFecha))
                    Dim mObservaciones As String = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "OBSERVACIONES", USR_VariablesGlobalesProyecto.IdComprobante, False)
                    ' The first three characters of the CP observations carry the answer: "MR1"
                    ' sends optional field 22 as "S", "MR2" as "N". Anything else aborts before
                    ' authorization, with the client reset and the reason in StatusFE.
                    mObservaciones = Mid(mObservaciones, 1, 3).Trim
                    Select Case mObservaciones
                        Case "MR1"
                            wsfev1.agregaOpcional("22", "S") 'NC Aceptada
                        Case "MR2"
                            wsfev1.agregaOpcional("22", "N") 'NC Rechazada
                        Case Else
                            MsgBox("No se asentó el motivo de rechazo de la NC")
                            StatusFE = "No se asentó el motivo de rechazo de la NC."
                            ErrorFE = "Error"
                            CERRAR_FE()
                            Return False
                    End Select
                End If
            End If
            ' Discount and the per-rate VAT totals come from the CP row; Math.Abs sends a negative
            ' stored amount as positive.
            Dim Descuento As Double = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "DESCUENTO", USR_VariablesGlobalesProyecto.IdComprobante, False)
            Dim Iva21 As Double = Math.Abs(CDbl(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "IVA21", USR_VariablesGlobalesProyecto.IdComprobante, False)))
            Dim Iva105 As Double = Math.Abs(CDbl(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "IVA105", USR_VariablesGlobalesProyecto.IdComprobante, False)))
            Dim Iva27 As Double = Math.Abs(CDbl(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "IVA27", USR_VariablesGlobalesProyecto.IdComprobante, False)))
            ' Iva0 first holds the VAT summed over 0% items and decides whether a code-3 line is
            ' added; after that the variable is reused as the VAT amount of the 10.5% and 21%
            ' lines.
            Dim Iva0 As Double = Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(IVA * CANTIDAD) from [CP ITEMS] where PORC_IVA=0 and ID_CP=" & USR_VariablesGlobalesProyecto.IdComprobante), 2))
            Dim ImporteNetoIva As Double
            If Iva0 > 0 Then
                wsfev1.agregaIVA(3, 0, 0)
            End If
            ' With a discount the base is rebuilt from the VAT, for example 10.50 / 0.105 =
            ' 100.00; without one the 10.5% item totals are summed.
            If Not Iva105 = 0 Then
                If Descuento <> 0 Then
                    ImporteNetoIva = Math.Round(Iva105 / 0.105, 2)
                Else
                    ImporteNetoIva = Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where PORC_IVA=10.5 and ID_CP=" & USR_VariablesGlobalesProyecto.IdComprobante), 2))
                    Iva0 = Iva105
                End If
                ' For letters other than B the stored 10.5% VAT is sent as it is; B vouchers
                ' recompute it from the base in the Select below.
                If Letra <> "B" Then
                    Iva0 = Math.Round(Iva105, 2)
                End If
                Select Case TipoComprobante
                    ' For B vouchers without a discount, the item total includes VAT and is split.
                    ' For example, 110.50 / 1.105 = 100.00 base, and 100.00 * 0.105 = 10.50 VAT.
                    ' The base rebuilt from IVA105 (the VAT itself) is already net.
                    Case "FCB", "NCB", "NDB", "FCEB", "NCEB", "NDEB" 'IIBB B
                        If Descuento = 0 Then ImporteNetoIva = Math.Round(ImporteNetoIva / 1.105, 2)
                        Iva0 = Math.Round(ImporteNetoIva * 0.105, 2)
                End Select
                ' A line is added only when the VAT is positive; code 4 carries the 10.5% base and
                ' VAT.
                If Iva0 > 0 Then
                    wsfev1.agregaIVA(4, ImporteNetoIva, Iva0)
                End If
            End If
            ' Same steps as the 10.5% block at rate 0.21; with a discount the base is rebuilt from
            ' the VAT, for example 21.00 / 0.21 = 100.00.
            If Not Iva21 = 0 Then
                If Descuento <> 0 Then
                    ImporteNetoIva = Math.Round(Iva21 / 0.21, 2)
                Else
                    ImporteNetoIva = Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where PORC_IVA=21 and ID_CP=" & USR_VariablesGlobalesProyecto.IdComprobante), 2))
                    Iva0 = Iva21
                End If
                If Letra <> "B" Then
                    Iva0 = Math.Round(Iva21, 2)
                End If
                Select Case TipoComprobante
                    ' For B vouchers without a discount: 121.00 / 1.21 = 100.00 base and 21.00
                    ' VAT. Code 5 is used with the 21% amounts.
                    Case "FCB", "NCB", "NDB", "FCEB", "NCEB", "NDEB" 'IIBB B
                        If Descuento = 0 Then ImporteNetoIva = Math.Round(ImporteNetoIva / 1.21, 2)
                        Iva0 = Math.Round(ImporteNetoIva * 0.21, 2)
                End Select
                If Iva0 > 0 Then
                    wsfev1.agregaIVA(5, ImporteNetoIva, Iva0)
                End If
            End If
            ' The provincial perception is added as tax code 2 over ImporteNeto, after the letter
            ' adjustment above, only when a rate is set.
            If AlicuotaPIB > 0 Then
                wsfev1.agregaTributo(2, "Percepción I.B. Pcia.", ImporteNeto, AlicuotaPIB, ImportePIB)
            End If
            ' FCE A and B invoices add optional field 27 from the customer's ESQUEMAFCE: "1" gives
            ' "ADC", "2" gives "SCA", and any other value adds nothing; FCEC is not in this list.
            Select Case TipoComprobante
                Case "FCEA", "FCEB" 'CONLEVAN EL AGREGADO DE OPCIONALES PARA LA IDENTIFICACION DE COMPROBANTES ASOCIADOS
                    Select Case USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ESQUEMAFCE,ENTIDAD,TIPO_ENTIDAD" &
                                                                " from [ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ENTIDAD='" & Replace(EntidadReceptor.ToUpper.Trim, "'", "''") & "'", "ESQUEMAFCE")
                        Case "1"
                            wsfev1.agregaOpcional("27", "ADC") 'Anular Debito Automático
                        Case "2"
                            wsfev1.agregaOpcional("27", "SCA") 'Sin Circulación en Archivos
                    End Select
            End Select
            '---------------------------------------------------------------
            'SECCION PARA LEV. RESULTADO Y ACTUAL DATOS ASOCIADOS EN CP
            '---------------------------------------------------------------
            If SETEAR_TIPO_COMPROBANTE(TipoComprobante) = False Then
                Return False
            End If
            '-------------------------------------------------------------------------
            'SECCION PARA AUTORIZAR (SI hay exito en recuperarCondicionIva Receptor)
            '-------------------------------------------------------------------------
            If AUTORIZAR_FE(PtoVta, TipoComprobante) Then
                StatusFE = "Aprobado"
                ' The client is reset once authorized; the database updates below do not use it.
                CERRAR_FE()
                Dim mRefer As String()
                Dim NC_FC_REF_NEW, NC_FC_REF_OLD As String
                ' Only the first two "-" parts of ReferenciaComprobante are kept; the point of
                ' sale and number are rebuilt through MASCARA_CEROS, the point with width 5 for
                ' one msSistema value and 4 otherwise. The old reference uses number 0, the new
                ' one feNro.
                mRefer = Split(USR_VariablesGlobalesProyecto.ReferenciaComprobante, "-")
                If USR_VariablesGlobalesProyecto.msSistema.ToLower = "calbenix" Then
                    NC_FC_REF_NEW = mRefer(0) & "-" & mRefer(1) & "-" & USR_SQL.MASCARA_CEROS(PtoVta, 5) & "-" & USR_SQL.MASCARA_CEROS(feNro, 8)
                    NC_FC_REF_OLD = mRefer(0) & "-" & mRefer(1) & "-" & USR_SQL.MASCARA_CEROS(PtoVta, 5) & "-" & USR_SQL.MASCARA_CEROS(0, 8)
                Else
                    NC_FC_REF_NEW = mRefer(0) & "-" & mRefer(1) & "-" & USR_SQL.MASCARA_CEROS(PtoVta, 4) & "-" & USR_SQL.MASCARA_CEROS(feNro, 8)
                    NC_FC_REF_OLD = mRefer(0) & "-" & mRefer(1) & "-" & USR_SQL.MASCARA_CEROS(PtoVta, 4) & "-" & USR_SQL.MASCARA_CEROS(0, 8)
                End If
                Dim IdEntReceptor As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ENTIDAD='" & Replace(EntidadReceptor, "'", "''") & "'", "ID_ENTIDAD")
                '--------------------------------------------------------------
                ' ACTUALIZO EL COMPROBANTE CON EL NUMERO DE AFIP
                '--------------------------------------------------------------
                Dim IdCtaCte As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REF_CTACTE from [CTACTE] where REF_CTACTE='" & NC_FC_REF_OLD & "'", "ID_CTACTE")
                Dim mConcepto As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,CONCEPTO from [CTACTE] where ID_CTACTE=" & IdCtaCte, "CONCEPTO")
                mConcepto = Replace(mConcepto, NC_FC_REF_OLD, NC_FC_REF_NEW)
                ' CP is updated first with the granted number, new reference and control text
                ' "CPLCLI-" plus the reference; CTACTE is updated only if that succeeds, matched
                ' by both ID_CTACTE and the customer ID.
                If USR_SQL.EJECUTAR_SQL("UPDATE [CP] Set NRO=" & feNro & ", Referencia ='" & NC_FC_REF_NEW & "', CONTROL='CPLCLI-" & NC_FC_REF_NEW & "' WHERE ID_CP=" & USR_VariablesGlobalesProyecto.IdComprobante.ToString) Then
                    System.Threading.Thread.Sleep(300)
                    If USR_SQL.EJECUTAR_SQL("UPDATE [CTACTE] SET REFERENCIA='" & NC_FC_REF_NEW & "',CONTROL='" & NC_FC_REF_NEW & "',REF_CTACTE='" & NC_FC_REF_NEW & "', CONCEPTO='" & Replace(mConcepto, "'", "''") & "' WHERE ID_CTACTE=" & IdCtaCte & " AND ID_ENTIDAD=" & IdEntReceptor) Then Else Stop
                Else
                    Stop
                End If
                Return True
            Else
                ' This message replaces any StatusFE that AUTORIZAR_FE set on failure, including a
                ' CAE mismatch.
                StatusFE = "Falla conexión a ARCA. " & wsfev1.ErrorDesc
                ErrorFE = "Error"
                CERRAR_FE()
                Return False
            End If
        Else
            ' Any login failure is reported as a certificate error.
            StatusFE = "Error"
            ErrorFE = "Error de certificado"
            Return False
        End If
    End Function

    ''' <summary>
    ''' Logs in and returns the result of PuntosVentaArca, or False when login fails; with no
    ''' declared return type the function returns Object.
    ''' </summary>
    Public Function MostrarPtosVentaArca()
        INICIAR_FE()
        If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") Then
            Return wsfev1.PuntosVentaArca()
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Logs in and calls DummyArca, which fills the three server-status strings, then returns them
    ''' joined in Respuesta; Respuesta is left unchanged when login fails.
    ''' </summary>
    Public Function TEST_SERVIDOR_ARCA(ByRef Respuesta As String) As Boolean
        Dim AppServer, DbServer, AuthServer As String
        AppServer = ""
        DbServer = ""
        AuthServer = ""
        INICIAR_FE()
        If wsfev1.login(DirectorioCertificado, ClavePFX, "wsfe") Then
            wsfev1.DummyArca(AppServer, DbServer, AuthServer)
            Respuesta = "Srv.App: " & AppServer & " // Srv.DB: " & DbServer & " // Srv.Aut: " & AuthServer
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same check as TEST_CERTIFICADO with only a PFX path: login with it, then the last FCA number
    ''' for the point of sale goes to ProxNroFE.
    ''' </summary>
    Public Function TEST_CERTIFICADO_PFX(PtoVta As String, PFX As String) As Boolean
        Dim NumCp As System.UInt64
        Try
            INICIAR_FE()
            If wsfev1.login(PFX, ClavePFX, "wsfe") = True Then
                If wsfev1.recuperaLastCMP(PtoVta, 1, NumCp) Then
                    ProxNroFE = NumCp
                    ErrorFE = "OK"
                Else
                    ErrorFE = wsfev1.ErrorDesc
                    Return False
                End If
            Else
                ErrorFE = wsfev1.ErrorDesc
                Return False
            End If
            Return True
        Catch ex As Exception
            ProxNroFE = "0"
            ErrorFE = "Pendiente"
            Return False
        End Try
    End Function

End Class
