Imports DevExpress.XtraEditors
Imports System.ComponentModel

Public Class PantallaPrincipal


    Dim PathINI As String = Application.StartupPath & "\"
    Dim CuitEmisor As String
    Dim ArchivoINI = New KRN_INI.ArchivosIni(PathINI & "config.ini")
    Dim CAE As String
    Dim FechaCAE As String
    Dim FE As New KRN_FacturacionElectronica


    Private Sub Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim msMSG As String = ""                        'esta variable se usa para almacenar mensajes del sistema

        'chequeo si el archivo ini esta correcto
        ArchivoINI.WriteString("FE", "CAE", "")

        ' A missing TEST key comes back as "?". The run then writes "err" to CAE and stops.
        msMSG = ArchivoINI.GetString("FE", "TEST", "?") 'pregunto si el INI esta con TESTING/HOMOLOGOICAION
        If msMSG = "?" Then
            ArchivoINI.WriteString("FE", "CAE", "err")
            MsgBox("No se define TESTING/HOMOLOGACION")
            End
        End If
        ' Only "0" (production) and "1" (testing) are accepted. Any other value is handled like a
        ' missing key.
        Select Case msMSG
            Case "0"        ' produccion
                FE.modoPruebas = False
            Case "1"        ' homologacio/testing
                FE.modoPruebas = True
            Case Else
                ArchivoINI.WriteString("FE", "CAE", "err")
                MsgBox("No se define TESTING/HOMOLOGACION")
                End
        End Select

        ' configura el sistema
        msMSG = PARAMETRIZAR_SISTEMA()
        ' Configuration errors are written to both CAE and FCAE, so the caller finds the code in
        ' whichever key it reads.
        If msMSG <> "" Then
            ArchivoINI.WriteString("FE", "CAE", msMSG)

            ArchivoINI.WriteString("FE", "FCAE", msMSG)
            End
        End If

        msMSG = ArchivoINI.GetString("FE", "CMD", "?")          'Comando a ejecutar
        If msMSG = "?" Then '' Comando invalido
            ArchivoINI.WriteString("FE", "CAE", "?13")
            ArchivoINI.WriteString("FE", "FCAE", "?13")
            End
        End If

        ' CMD must be an integer. The missing case ("?") was already rejected above with ?13.
        Select Case CInt(CStr(ArchivoINI.GetString("FE", "CMD", "0")))

            Case 1  ' solicitar numero para factura electronica
                '-------------------------------------------------------------------------------------------
                USR_VariablesGlobalesProyecto.IdComprobante = ArchivoINI.GetString("FE", "IDCP", "?")
                If USR_VariablesGlobalesProyecto.IdComprobante = "?" Then
                    ArchivoINI.WriteString("FE", "CAE", "?1")
                    ArchivoINI.WriteString("FE", "FCAE", "?1")
                    GoTo FIN_APLICACION
                End If
                ' SOLICITAR_CAE splits this reference on "-" and reads parts 0 to 3, so it must
                ' have at least four parts.
                USR_VariablesGlobalesProyecto.ReferenciaComprobante = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "REFERENCIA", USR_VariablesGlobalesProyecto.IdComprobante, False)
                msMSG = SOLICITAR_CAE()
                If msMSG = "" Then
                    ArchivoINI.WriteString("FE", "CAE", FE.feCAE)
                    ' Reused CAEs may already carry slashes. A new CAE comes as 8 digits yyyyMMdd,
                    ' which the substrings reorder to dd/MM/yyyy.
                    If FE.feVencimientoCAE.Contains("/") Then
                        ArchivoINI.WriteString("FE", "FCAE", FE.feVencimientoCAE)
                    Else
                        ArchivoINI.WriteString("FE", "FCAE", FE.feVencimientoCAE.Substring(6, 2) & "/" & FE.feVencimientoCAE.Substring(4, 2) & "/" & FE.feVencimientoCAE.Substring(0, 4))
                    End If
                Else
                    ArchivoINI.WriteString("FE", "CAE", msMSG)
                    ArchivoINI.WriteString("FE", "FCAE", msMSG)
                End If
                '-------------------------------------------------------------------------------------------
            Case 2  ' genera PDF Factura Electronica
                '-------------------------------------------------------------------------------------------
                If ArchivoINI.GetString("FE", "REF", "?") = "?" Then
                    ArchivoINI.WriteString("FE", "CAE", "?10")
                    ArchivoINI.WriteString("FE", "FCAE", "?10")
                    GoTo FIN_APLICACION
                End If
                Dim CAEt As String = ""                     '(ok) Si sale bien ... cod. de aut.e electronica
                Dim FCAEt As String = ""                    '(ok) Si sale bien ... fecha vto del CAE
                Dim FFCp As String = ""                     '(ok) si sale bien ... fecha del comprobante
                Dim FVCp As String = ""                     '(ok) si sale bien ... fecha vto del comprobante
                Dim TPcmp As String = ""
                Dim TEnt As String = ""                     '(ok) si sale bien ... tipo de entidad
                Dim REFe() As String                        '(ok) se usara para formar el numero de comprobante
                Dim PtoVta As String
                Dim REF As String = ""
                Dim FC As Double

                ' REF must have at least four dash-separated parts. For example, "X-A-3-42" gives
                ' "XA" for the first argument, 42 as the number and 3 as the point of sale.
                REF = ArchivoINI.GetString("FE", "REF", "?")
                REFe = Split(REF, "-")

                PtoVta = REFe(0) & REFe(1)

                'Verifico que la base de datos no posea el comprobante afip buscando primero la tecla REF en el INI
                TEnt = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ENTIDAD,REFERENCIA,PROVEEDOR_B from [VISTA CP] WHERE PROVEEDOR_B=0 and REFERENCIA='" & Replace(REF, "'", "''") & "'", "ENTIDAD")

                ' A "..." result ends the run with ?15 before the web service is called.
                If TEnt = "..." Then
                    ArchivoINI.WriteString("FE", "CAE", "?15")
                    ArchivoINI.WriteString("FE", "FCAE", "?15")
                    End
                End If

                If FE.VER_CMP_AFIP_INGRESADO(PtoVta, REFe(3), CInt(REFe(2)), CAEt, FCAEt, FC, FFCp, FVCp, TPcmp) Then
                    ' A zero total means the service answered but holds no such invoice. CMD1 to
                    ' CMD10 are reset to "?" so stale lines are not shown. FCAE is left unchanged.
                    If FC = 0 Then ' No encuentro factura
                        ArchivoINI.WriteString("FE", "CAE", "okne")
                        ArchivoINI.WriteString("FE", "CMD1", "?")
                        ArchivoINI.WriteString("FE", "CMD2", "?")
                        ArchivoINI.WriteString("FE", "CMD3", "?")
                        ArchivoINI.WriteString("FE", "CMD4", "?")
                        ArchivoINI.WriteString("FE", "CMD5", "?")
                        ArchivoINI.WriteString("FE", "CMD6", "?")
                        ArchivoINI.WriteString("FE", "CMD7", "?")
                        ArchivoINI.WriteString("FE", "CMD8", "?")
                        ArchivoINI.WriteString("FE", "CMD9", "?")
                        ArchivoINI.WriteString("FE", "CMD10", "?")
                    Else ' Imprimo
                        ArchivoINI.WriteString("FE", "CAE", "ok")
                        ' With REF "X-A-3-42" this line reads "X A 0003-00000042".
                        ArchivoINI.WriteString("FE", "CMD1", "Comprobante: " & REFe(0) & " " & REFe(1) & " " & USR_SQL.MASCARA_CEROS(REFe(2), 4) & "-" & USR_SQL.MASCARA_CEROS(REFe(3), 8))
                        ArchivoINI.WriteString("FE", "CMD2", "Doc.: " & TPcmp)
                        ArchivoINI.WriteString("FE", "CMD3", "Entidad Sistema: " & TEnt)
                        ArchivoINI.WriteString("FE", "CMD4", "Fecha Comprobante: " & FFCp)
                        ArchivoINI.WriteString("FE", "CMD5", "Fecha Vencimiento: " & FVCp)
                        ArchivoINI.WriteString("FE", "CMD6", "TOTAL $ : " & FC)
                        ArchivoINI.WriteString("FE", "CMD7", "Venc.CAE: " & FCAEt)
                        ArchivoINI.WriteString("FE", "CMD8", "CAE: " & CAEt)
                        ' CMD9 and CMD10 repeat the CAE and its expiry without the label text used
                        ' in CMD7 and CMD8.
                        ArchivoINI.WriteString("FE", "CMD9", CAEt)
                        ArchivoINI.WriteString("FE", "CMD10", FCAEt)
                    End If
                Else
                    ' The query itself failed, so ?14 goes to both keys and every detail line is
                    ' reset to "?".
                    ArchivoINI.WriteString("FE", "CAE", "?14")
                    ArchivoINI.WriteString("FE", "FCAE", "?14")
                    ArchivoINI.WriteString("FE", "CMD1", "?")
                    ArchivoINI.WriteString("FE", "CMD2", "?")
                    ArchivoINI.WriteString("FE", "CMD3", "?")
                    ArchivoINI.WriteString("FE", "CMD4", "?")
                    ArchivoINI.WriteString("FE", "CMD5", "?")
                    ArchivoINI.WriteString("FE", "CMD6", "?")
                    ArchivoINI.WriteString("FE", "CMD7", "?")
                    ArchivoINI.WriteString("FE", "CMD8", "?")
                    ArchivoINI.WriteString("FE", "CMD9", "?")
                    ArchivoINI.WriteString("FE", "CMD10", "?")
                End If
                '-------------------------------------------------------------------------------------------
            Case 3  ' probar el servidor del WS
                '-------------------------------------------------------------------------------------------
                Dim r As String = ""
                FE.TEST_SERVIDOR_ARCA(r)
                ' Only CMD1 is written in this case. The CAE key stays empty from the start of
                ' Load.
                ArchivoINI.WriteString("FE", "CMD1", r)
                '-------------------------------------------------------------------------------------------
            Case 4  'probar si puede usar el certificado
                '-------------------------------------------------------------------------------------------
                Dim nroPtoVta As Integer = CInt(ArchivoINI.GetString("FE", "CMD1", "0"))     'obtengo el punto de venta
                Dim s As String = ArchivoINI.GetString("FE", "CMD2", "?")                   'obtengo el string con los datos del Talonario
                Threading.Thread.Sleep(100)
                ' CMD1 that is missing or "0" gives "err" without contacting the service.
                If nroPtoVta = 0 Then
                    ArchivoINI.WriteString("FE", "CAE", "err")
                    GoTo FIN_APLICACION
                End If
                If FE.TEST_CERTIFICADO_PFX(nroPtoVta, s) Then
                    Dim estot As String
                    If FE.modoPruebas Then
                        estot = "Testing"
                    Else
                        estot = "Producción"
                    End If
                    ArchivoINI.WriteString("FE", "CAE", ("Punto venta " & nroPtoVta & " modo " & estot & " ok"))
                Else
                    ArchivoINI.WriteString("FE", "CAE", ("err: " + FE.ErrorFE))
                End If
                '-------------------------------------------------------------------------------------------
            Case 5  'oobtener proximo numero a usar
                '-------------------------------------------------------------------------------------------
                Dim s As String = ""
                s = ArchivoINI.GetString("FE", "CMD1", "?")
                If s = "?" Then
                    ArchivoINI.WriteString("FE", "CMD2", "-1")
                Else
                    USR_VariablesGlobalesProyecto.ReferenciaComprobante = s
                    Dim s0() As String = Split(USR_VariablesGlobalesProyecto.ReferenciaComprobante, "-")
                    ' The comparison is case-sensitive, so the second part must already be
                    ' uppercase A, B, C or M. Anything else gives -1.
                    If s0(1) <> "A" And s0(1) <> "B" And s0(1) <> "C" And s0(1) <> "M" Then
                        ArchivoINI.WriteString("FE", "CMD2", "-1")
                    Else
                        Dim Letra As String = s0(0).ToUpper & s0(1).ToUpper
                        If FE.OBTENER_ULTIMA_NUMERACION_FE(CInt(s0(2).ToString), Letra) Then
                            ' CMD2 always ends as either the next number or "-1".
                            ArchivoINI.WriteString("FE", "CMD2", FE.ProxNroFE)
                        Else
                            ArchivoINI.WriteString("FE", "CMD2", "-1")
                        End If
                    End If
                End If
            Case Else
                ArchivoINI.WriteString("FE", "CAE", "?12")
                ArchivoINI.WriteString("FE", "FCAE", "?12")
                GoTo FIN_APLICACION
        End Select

' End stops the process right away. Every result must already be in the INI before reaching this
' point.
FIN_APLICACION:
        End
    End Sub

    ''' <summary>
    ''' Returns "" when the database is reachable, or "?0" when no system name is given. The loop
    ''' asks again until reading CUIT succeeds or the user enters nothing.
    ''' </summary>
    Private Function PARAMETRIZAR_SISTEMA() As String
        'PREGUNTAMOS POR EL SISTEMA AL QUE SE VA A CONECTAR SEGUN LO ESPECIFICADO EN EL INI
        'SI NO EXISTE EN EL INI LO REQUERIMOS POR INTERFAZ
        'Y GRABAMOS EL ULTIMO INGRESADO EN EL ARCHIVO INI
        Dim IniStr As String

        USR_VariablesGlobalesProyecto.msSistema = ArchivoINI.GetString("FE", "SISDB", "?")

        Do

            If USR_VariablesGlobalesProyecto.msSistema = "?" Then
                ' An empty entry (including Cancel) becomes "?". That value is written back at the
                ' end of the loop, so the next run prompts again.
                IniStr = InputBox("Ingrese el nombre del sistema:", "Valor requerido")
                ArchivoINI.WriteString("FE", "SISDB", IniStr)
                If IniStr <> "" Then
                    USR_VariablesGlobalesProyecto.msSistema = ArchivoINI.GetString("FE", "SISDB", "?")
                Else
                    USR_VariablesGlobalesProyecto.msSistema = "?"
                End If
            End If

            ' Any casing of "corefacturador" is reduced to "Core", which maps to the
            ' CoreFacturador folder.
            If USR_VariablesGlobalesProyecto.msSistema.ToLower = "corefacturador" Then USR_VariablesGlobalesProyecto.msSistema = "Core"

            If USR_VariablesGlobalesProyecto.msSistema = "Core" Then
                USR_VariablesGlobalesProyecto.PathPRG = "C:\SistemasObrinia\CoreFacturador\"
            Else
                USR_VariablesGlobalesProyecto.PathPRG = "C:\SistemasObrinia\" & USR_VariablesGlobalesProyecto.msSistema & "\"
            End If

            ' Storing the accepted name means later runs do not prompt.
            ArchivoINI.WriteString("FE", "SISDB", USR_VariablesGlobalesProyecto.msSistema)

            If USR_VariablesGlobalesProyecto.msSistema = "?" Then Return "?0"

            USR_VariablesGlobalesProyecto.msServidorIP = ArchivoINI.GetString("CONFIG", "IP SERVER", "192.168.0.0")

            ' The database takes the system name, and so does the SQL user unless config.ini [CONFIG]
            ' USER SQL names another; PASSWORD SQL there takes the built-in password's place.
            USR_VariablesGlobalesProyecto.NombreBaseNucleoSQL = USR_VariablesGlobalesProyecto.msSistema
            USR_VariablesGlobalesProyecto.UserSQL = ArchivoINI.GetString("CONFIG", "USER SQL", USR_VariablesGlobalesProyecto.msSistema)
            USR_VariablesGlobalesProyecto.PasswordSQL = ArchivoINI.GetString("CONFIG", "PASSWORD SQL", USR_VariablesGlobalesProyecto.PasswordSQL)
            ' The instance is appended to the server as "SERVER\SQLEXPRESS". "NONE" drops the
            ' suffix so the default instance is used.
            USR_VariablesGlobalesProyecto.msInstanciaSQL = "\" & ArchivoINI.GetString("CONFIG", "INSTANCIA", "SQLEXPRESS")

            If USR_VariablesGlobalesProyecto.msInstanciaSQL = "\NONE" Then USR_VariablesGlobalesProyecto.msInstanciaSQL = ""

            USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows = "Database=" & USR_VariablesGlobalesProyecto.NombreBaseNucleoSQL & ";Uid=" & USR_VariablesGlobalesProyecto.UserSQL & ";Pwd=" & USR_VariablesGlobalesProyecto.PasswordSQL & ";Data Source=" & USR_VariablesGlobalesProyecto.msServidorIP & USR_VariablesGlobalesProyecto.msInstanciaSQL & ";Persist Security Info=TRUE;"

            Try
                ' Reading CUIT also serves as the connection check. Any exception, from the
                ' connection or from a non-numeric value, clears the system name and prompts
                ' again. Dashes are removed so a formatted CUIT converts.
                CuitEmisor = CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", ""))
                Exit Do
            Catch ex As Exception
                Err.Clear()
                USR_VariablesGlobalesProyecto.msSistema = "?"
            End Try
        Loop

        Try
        Catch ex As Exception

        End Try

        Dim myAssembly = Reflection.Assembly.GetExecutingAssembly().GetName().Version
        Dim esTesting = FE.modoPruebas


        Return ""
    End Function

    ''' <summary>
    ''' Returns "" on success, or a code from ?2 to ?8 saying where it stopped.
    ''' </summary>
    Private Function SOLICITAR_CAE() As String
        'devuelve cadena vacia si salio bien
        'las variables generadas son validas si no se genero un error y si msCmp contiene CAE

        Dim PFE As Double                   '(ok) si sale bien ... precio final del comprobante
        Dim FFCp As String                  '(ok) si sale bien ... fecha del comprobante
        Dim FVCp As String                  '(ok) si sale bien ... fecha vto del comprobante
        Dim TCmp As String
        Dim COMPROBANTE_DE_AFIP() As String 'se usara para buscar la existencia del numero en la base
        Dim ciIvaar As String
        Dim Flag1 As Boolean

        Flag1 = False

        'devuelve los datos del presupuesto en FE.mCpFE para poder generear el CAE
        If FE.DEVOLUCION_DETALLE_CP(USR_VariablesGlobalesProyecto.IdComprobante) = False Then Return "?2"

        ' A zero subtotal is refused except for letter C.
        If FE.mCpFE.Subtotal = 0 And FE.mCpFE.Letra <> "C" Then
            Return "?2"         'no se generan comprobantes con total = 0
        End If

        'este proceso solo para los comprobantes que tengan total superior al limite LIMITE_CF
        'tomando las entidades con consumidor final, se le pide DNI y si no lo tiene actualizados los datos de la entidad, se genera un error

        ciIvaar = ""

        ' A final consumer above LIMITE_CF must have a DNI of at least 7 characters. At or below
        ' the limit, "99" is sent in its place. Everyone else is identified by CUIT without
        ' dashes.
        If FE.mCpFE.CondIva = "Consumidor Final" Then
            If FE.mCpFE.Total > CDbl(USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF")) Then          'si la factura es B y supera el limite paso el DNI al WS, si no paso 9999999
                ciIvaar = "DNI"
                If Len(FE.mCpFE.DNI) < 7 Then
                    ' This message box waits for a user before the run can go on.
                    XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $ " & USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") & " , ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return "?3"
                End If
            Else
                ciIvaar = "DNI"
                FE.mCpFE.DNI = "99"   ' no chequeo si posea dni o no
            End If
        Else
            ciIvaar = "CUIT"
            FE.mCpFE.DNI = Replace(FE.mCpFE.CUIT, "-", "")
        End If

        Try

            COMPROBANTE_DE_AFIP = Split(USR_VariablesGlobalesProyecto.ReferenciaComprobante, "-")

            'antes de iniciar ... me fijo que el numero a registrar sea mayor o igual al numero del ultimo 
            'comprobante electronico autorizado
            FE.StatusFE = ""
            ' Number 0 skips the range check and goes straight to requesting a new CAE.
            If CInt(COMPROBANTE_DE_AFIP(3)) <> 0 Then
                Dim proxNum = COMPROBANTE_DE_AFIP(0).ToUpper & COMPROBANTE_DE_AFIP(1).ToUpper 'Letra
                If FE.OBTENER_ULTIMA_NUMERACION_FE(CInt(COMPROBANTE_DE_AFIP(2).ToString), proxNum) Then  'consulto al WS cual es el numero maximo en AFIP
                    ' A number above the last authorized one gets a new CAE. Otherwise the number
                    ' is already registered, so its existing CAE is fetched instead of requesting
                    ' a second one.
                    If CInt(FE.ProxNroFE) < CInt(COMPROBANTE_DE_AFIP(3)) Then
                        FE.StatusFE = ""                            'si el numero del presupuesto es menor que el numero del ultimo autorizado en la afip emitimos factura
                    Else
                        ' The reused CAE and expiry are returned without updating CP or writing
                        ' IDCP.
                        If FE.VER_CMP_AFIP_INGRESADO(COMPROBANTE_DE_AFIP(0) & COMPROBANTE_DE_AFIP(1), COMPROBANTE_DE_AFIP(3), CInt(COMPROBANTE_DE_AFIP(2)), CAE, FechaCAE, PFE, FFCp, FVCp, TCmp) Then
                            FE.feCAE = CAE
                            FE.feVencimientoCAE = FechaCAE
                            Return ""       'retornamos codigo de error vacio porque salio bien OK OK OK OK
                        Else
                            Return "?4"     'seguimos grabando el status de la impresion en la BD cuando el presupuesto posee un numero dentro del rango valido registrado en la afip
                        End If
                    End If
                Else
                    Return "?5"
                End If
            End If

            ' solicitamos el CAE del comprobante
            If FE.GENERAR_CAE(FE.mCpFE.Talonario, "Productos y Servicios", FE.mCpFE.Tc + FE.mCpFE.Letra, FE.mCpFE.Fecha, FE.mCpFE.Vencimiento, FE.mCpFE.TI, Math.Abs(FE.mCpFE.Iva), Math.Abs(FE.mCpFE.Gravado), Math.Abs(FE.mCpFE.Total), Math.Abs(FE.mCpFE.Subtotal), Math.Abs(FE.mCpFE.Exento), Math.Abs(FE.mCpFE.PibProv), Math.Abs(Math.Round(FE.mCpFE.PibProv / FE.mCpFE.Gravado * 100, 2)), "PES", FE.mCpFE.Letra, FE.mCpFE.NroComprobante, ciIvaar, FE.mCpFE.DNI) Then
                Try
                    ' Turns the yyyyMMdd expiry into dd/MM/yyyy before FORMATO_FECHA formats it.
                    Dim FCAE As String = FE.feVencimientoCAE.Substring(6, 2) & "/" & FE.feVencimientoCAE.Substring(4, 2) & "/" & FE.feVencimientoCAE.Substring(0, 4)
                    If Not USR_SQL.EJECUTAR_SQL("update [CP] set CAE=" & FE.feCAE & ",FECHA_CAE='" & SIS_FuncionesGenerales.FORMATO_FECHA(FCAE) & "',STATUS_FE='C.A.E. N° " & FE.feCAE & " - C.A.E. Vto. " & SIS_FuncionesGenerales.FORMATO_FECHA(FCAE) & "',ERROR_FE='Aprobado' WHERE ID_CP='" & Replace(USR_VariablesGlobalesProyecto.IdComprobante, "'", "''") & "'") Then
                        Return "?6"
                    End If
                    Flag1 = True
                Catch ExpUP As Exception


                    ' The outer Catch turns this into ?8, so the caller never sees this text.
                    Throw New Exception("Update error :" & ExpUP.ToString)
                End Try
            Else
                Try
                    ' Apostrophes become spaces in STATUS_FE and are doubled in ERROR_FE.
                    If Not USR_SQL.EJECUTAR_SQL("update [CP] set STATUS_FE='" & Replace(FE.StatusFE, "'", " ") & "',ERROR_FE='" & Replace(FE.ErrorFE, "'", "''") & "' WHERE ID_CP='" & Replace(USR_VariablesGlobalesProyecto.IdComprobante, "'", "''") & "'") Then
                        Return "?7"
                    End If
                Catch ExpUP2 As Exception
                    Throw New Exception("Update error 2 :" & ExpUP2.ToString)
                End Try
                ' ?7 means the service refused the request. Its reason is kept in STATUS_FE and
                ' ERROR_FE.
                Return "?7"     ' indica que no hubo un error grave , 
                ' se guardo 2 campos en la DB indicando el estado de la generacion del codigo CAE para el comprobante
            End If
            If Flag1 Then
                USR_VariablesGlobalesProyecto.IdRegistroActual = USR_VariablesGlobalesProyecto.IdComprobante

                ' IDCP is written under CONFIG, not under FE where it was read.
                ArchivoINI.WriteString("CONFIG", "IDCP", USR_VariablesGlobalesProyecto.IdRegistroActual)

            End If
        Catch ex As Exception
            Return "?8"
        End Try

        ' Reached only after a new CAE was stored. Every Return above skips this call.
        FE.CERRAR_FE()
        Return ""
    End Function


    Private Sub PantallaPrincipal_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ArchivoINI = Nothing
    End Sub
End Class
