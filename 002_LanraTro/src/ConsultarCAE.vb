' Lets the user look up an electronic voucher's authorization code (CAE) with ARCA and copy that
' code onto the matching stored voucher in table CP. When FAC_MODO is "P", both actions go through
' the FE section of config.ini. The form writes the reference into REF, empties CAE, sets CMD to
' "2", starts the helper through ProcessHelper, and then blocks while it polls the CAE key. A
' value starting with "?" is an error code, "okne" means not found, and anything else means the
' CMD keys hold the answer. In any other mode the query is handed to VER_CMP_AFIP_INGRESADO
' instead. The form can only be closed through CERRAR.
Imports DevExpress.XtraEditors

Public Class ConsultarCAE

    ''' <summary>
    ''' Starts False and is set only by CERRAR; nothing in this form sets it back to False.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' A user's close is cancelled unless CERRAR has set m_cancelar, so the title-bar close button
    ''' does nothing. Only F12 or the Salir button close the form for the user.
    ''' </summary>
    Private Sub ConsultarCAE_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' F12 is the only key handled here; every other key is ignored by this handler.
    ''' </summary>
    Private Sub ConsultarCAE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub ConsultarCAE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declared As Object, so GetString is late-bound. When PUNTOVENTA is missing, "0" is
        ' masked to width 4 and used as the default point of sale.
        Dim ProInI As Object = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ' The point of sale is read from config.ini on each load, so an edit to the file shows up
        ' the next time the form opens.
        Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(ProInI.GetString("FE", "PUNTOVENTA", "0"), 4)
        ProInI = Nothing
        ' The CUIT box is filled from the system parameter, not from config.ini.
        txtCUIT.Text = USR_SQL.PARAMETRO_SISTEMA("CUIT")
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is by the button's caption text, so renaming a caption in the designer silently
        ' disables its branch.
        Select Case e.Button.Caption
            Case "Consultar Comprobante en ARCA"
                Dim Concepto2 As String
                Dim referencia As String = ""
                If txtTC.Text = "" Then MsgBox("Seleccione un tipo de comprobante.") : txtTC.Focus() : Exit Sub
                ' A blank point of sale becomes masked "1" and a blank number becomes masked "1".
                ' Both are written back into the text boxes, so the user sees the values that were
                ' actually sent.
                If txtNroTalonario.Text = "" Then txtNroTalonario.Text = USR_SQL.MASCARA_CEROS("1", 4)
                If txtNroComprobante.Text = "" Then txtNroComprobante.Text = USR_SQL.MASCARA_CEROS("1", 8)

                ' "P" selects the INI/helper exchange. Any other value takes the direct
                ' VER_CMP_AFIP_INGRESADO route in the Else branch.
                If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "P" Then


                    Try


                        'procesa con el AFIP
                        Dim ProInI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                        Dim Intentos As Integer = 0

                        ' The selected text is upper-cased, so letter case in the input doesn't
                        ' matter. A type not listed leaves referencia as "", and REF then carries
                        ' only the masked point of sale and number.
                        Select Case txtTC.Text.ToUpper

                            Case Is = "FACTURA A" : referencia = "FCC-A-"
                            Case Is = "NOTA DE DÉBITO A" : referencia = "NDC-A-"
                            Case Is = "NOTA DE CRÉDITO A" : referencia = "NCC-A-"

                            Case Is = "FACTURA B" : referencia = "FCC-B-"
                            Case Is = "NOTA DE DÉBITO B" : referencia = "NDC-B-"
                            Case Is = "NOTA DE CRÉDITO B" : referencia = "NCC-B-"

                            Case Is = "FACTURA C" : referencia = "FCC-C-"
                            Case Is = "NOTA DE DÉBITO C" : referencia = "NDC-C-"
                            Case Is = "NOTA DE CRÉDITO C" : referencia = "NCC-C-"

                            Case Is = "FACTURA M" : referencia = "FCC-M-"
                            Case Is = "NOTA DE DÉBITO M" : referencia = "NDC-M-"
                            Case Is = "NOTA DE CRÉDITO M" : referencia = "NCC-M-"

                                ' FCE
                            Case Is = "FCE FACTURA A" : referencia = "FCE-A-"
                            Case Is = "FCE FACTURA B" : referencia = "FCE-B-"
                            Case Is = "FCE FACTURA C" : referencia = "FCE-C-"

                            Case Is = "FCE NOTA DE DÉBITO A" : referencia = "NDE-A-"
                            Case Is = "FCE NOTA DE DÉBITO B" : referencia = "NDE-B-"
                            Case Is = "FCE NOTA DE DÉBITO C" : referencia = "NDE-C-"

                            Case Is = "FCE NOTA DE CRÉDITO A" : referencia = "NCE-A-"
                            Case Is = "FCE NOTA DE CRÉDITO B" : referencia = "NCE-B-"
                            Case Is = "FCE NOTA DE CRÉDITO C" : referencia = "NCE-C-"

                        End Select



                        ' Builds prefix + masked point of sale (width 4) + "-" + masked number
                        ' (width 8). For "FACTURA A" the prefix is "FCC-A-"; for "FCE NOTA DE
                        ' CRÉDITO B" it is "NCE-B-".
                        referencia = referencia & USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4) & "-" & USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)


                        ' StatusFE and ErrorFE are reset before each request and are not read
                        ' anywhere in this form.
                        StatusFE = "Pendiente"
                        ErrorFE = ""


                        ' These keys make up the request. The query and the assignment both write
                        ' CMD "2" and REF in the same way; they differ only in which keys they
                        ' read back afterwards.
                        ProInI.WriteString("FE", "SISDB", "LanraTro")
                        ProInI.WriteString("FE", "REF", referencia)
                        ProInI.WriteString("FE", "CAE", "")
                        ProInI.WriteString("FE", "FCAE", "")
                        ProInI.WriteString("FE", "CMD", "2")

                        System.Threading.Thread.Sleep(50)

                        ' Starting the helper does not deliver the answer; the polling loop below
                        ' reads it from the INI file.
                        ProcessHelper.ManejarProcesoVELNEVEX()


                        ' Waits on the UI thread until the helper writes a non-empty CAE key or
                        ' the attempts run out, and
                        ' the form does not respond meanwhile. CAE is emptied just before the
                        ' request, so this wait cannot end with the previous answer.
                        While ProInI.GetString("FE", "CAE", "") = ""
                            ' With 3000 attempts and a 100 ms sleep, the wait gives up after about
                            ' 300 seconds. It then shows the timeout message and leaves the sub
                            ' without reading any answer.
                            Intentos = Intentos + 1
                            If Intentos > 3000 Then MsgBox("No se recibió respuesta del servicio de facturación electrónica.") : Exit Sub
                            System.Threading.Thread.Sleep(100)
                        End While

                        ' The CMD keys are read only after this extra pause, so any keys the
                        ' helper writes within 400 ms after CAE are included.
                        System.Threading.Thread.Sleep(400)

                        Dim CAE As String = ProInI.GetString("FE", "CAE", "")


                        'VALIDAR SI HUBO ERROR
                        If CAE.StartsWith("?") Then
                            'HUBO ERROR

                            Dim MsgUSER As String

                            ' Codes are compared as whole strings, so "?1" and "?10" never match
                            ' each other. Any "?" value not listed, such as "?16", is shown to the
                            ' user as the raw string.
                            Select Case CAE
                                Case ("?0") : MsgUSER = "No se encontró en sistema"
                                Case ("?1") : MsgUSER = "No se encontró el comprobante en la BD"
                                Case ("?2") : MsgUSER = "Error al devolver información del comprobante en la BD"
                                Case ("?3") : MsgUSER = "El número de DNI del receptor es incorrecto"
                                Case ("?4") : MsgUSER = "No se pudo obtener el CAE del comprobante solicitado"
                                Case ("?5") : MsgUSER = "No se pudo obtener el ultimo número de comprobante emitido en ARCA"
                                Case ("?6") : MsgUSER = "Error al actualizar CAE en BD"
                                Case ("?7") : MsgUSER = "Error al actualizar CAE sin autorizar en BD"
                                Case ("?8") : MsgUSER = "Error al ejecutar la solicitud del CAE"
                                Case ("?9") : MsgUSER = "No se encontró el número de comando"
                                Case ("?10") : MsgUSER = "No se pudo obtener referencia enviada"
                                Case ("?11") : MsgUSER = "Error al ejecutar la solicitud del CAE"
                                Case ("?12") : MsgUSER = "No se encontró el número de comando especificado"
                                Case ("?13") : MsgUSER = "No se especificó un número de comando"
                                Case ("?14") : MsgUSER = "Error al recuperar los datos de ARCA"
                                Case ("?15") : MsgUSER = "No se encontró el cliente en la BD"
                                Case Else : MsgUSER = CAE
                            End Select

                            MsgBox(MsgUSER)
                            Exit Sub
                        ElseIf CAE = "okne" Then
                            ' "okne" is the only non-"?" value treated as a failure. Every other
                            ' non-empty CAE value counts as a successful lookup.
                            XtraMessageBox.Show("El comprobante no existe en los registros de ARCA, por favor verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If

                        ' Shows CMD1 to CMD8 one per line. Any key missing from the file appears
                        ' as "???".
                        XtraMessageBox.Show(ProInI.GetString("FE", "CMD1", "???") & vbCrLf & ProInI.GetString("FE", "CMD2", "???") & vbCrLf & ProInI.GetString("FE", "CMD3", "???") & vbCrLf & _
                                 ProInI.GetString("FE", "CMD4", "???") & vbCrLf & _
                                 ProInI.GetString("FE", "CMD5", "???") & vbCrLf & _
                                 ProInI.GetString("FE", "CMD6", "???") & vbCrLf & _
                                 ProInI.GetString("FE", "CMD7", "???") & vbCrLf & _
                                 ProInI.GetString("FE", "CMD8", "???") & vbCrLf)
                    Catch ex As Exception
                        ' Catches exceptions from the INI access and the helper start. A timeout
                        ' is not an exception; it is handled inside the loop.
                        MsgBox(ex.Message)
                    End Try
                Else

                    ' Maps the same type names to numeric codes for VER_CMP_AFIP_INGRESADO; for
                    ' example, "FACTURA B" gives "6" and "FCE FACTURA C" gives "211". A type not
                    ' listed leaves Concepto2 unassigned.
                    Select Case txtTC.Text.ToUpper
                        Case Is = "FACTURA A" : Concepto2 = "1"
                        Case Is = "NOTA DE DÉBITO A" : Concepto2 = "2"
                        Case Is = "NOTA DE CRÉDITO A" : Concepto2 = "3"

                        Case Is = "FACTURA B" : Concepto2 = "6"
                        Case Is = "NOTA DE DÉBITO B" : Concepto2 = "7"
                        Case Is = "NOTA DE CRÉDITO B" : Concepto2 = "8"

                        Case Is = "FACTURA C" : Concepto2 = "11"
                        Case Is = "NOTA DE DÉBITO C" : Concepto2 = "12"
                        Case Is = "NOTA DE CRÉDITO C" : Concepto2 = "13"

                        Case Is = "FACTURA M" : Concepto2 = "51"
                        Case Is = "NOTA DE DÉBITO M" : Concepto2 = "52"
                        Case Is = "NOTA DE CRÉDITO M" : Concepto2 = "53"

                            'FCE
                        Case Is = "FCE FACTURA A" : Concepto2 = "201"
                        Case Is = "FCE FACTURA B" : Concepto2 = "206"
                        Case Is = "FCE FACTURA C" : Concepto2 = "211"

                        Case Is = "FCE NOTA DE DÉBITO A" : Concepto2 = "202"
                        Case Is = "FCE NOTA DE DÉBITO B" : Concepto2 = "207"
                        Case Is = "FCE NOTA DE DÉBITO C" : Concepto2 = "212"

                        Case Is = "FCE NOTA DE CRÉDITO A" : Concepto2 = "203"
                        Case Is = "FCE NOTA DE CRÉDITO B" : Concepto2 = "208"
                        Case Is = "FCE NOTA DE CRÉDITO C" : Concepto2 = "213"

                    End Select

                    Try
                        ' Refresh forces the notice form to paint now, because the call below
                        ' blocks the UI thread until it returns.
                        AvisoFE.Show()
                        AvisoFE.Refresh()
                        ' CInt drops the zero mask. Text "00000125" is sent as "125", and "0003"
                        ' as the Integer 3. Non-numeric text throws here and is caught below.
                        VER_CMP_AFIP_INGRESADO(Concepto2, CInt(txtNroComprobante.Text).ToString, CInt(txtNroTalonario.Text))
                    Catch ex As Exception
                        ' If this path fails, the notice form is disposed before the error message
                        ' appears.
                        AvisoFE.Dispose()
                        MsgBox(ex.Message)
                    End Try
                End If

            Case "(F12) Salir"

                ' Same exit as F12: it goes through CERRAR so FormClosing lets the close through.
                Me.CERRAR()

            Case "Asignar CAE"
                Dim referencia, Concepto2 As String

                If txtTC.Text = "" Then MsgBox("Seleccione un tipo de comprobante.") : txtTC.Focus() : Exit Sub
                If txtNroComprobante.Text = "" Then txtNroComprobante.Text = USR_SQL.MASCARA_CEROS("1", 8)

                ' Sets both the reference prefix and Concepto2 from the selected type. Only
                ' referencia is used later in this branch.
                Select Case txtTC.Text.ToUpper
                    Case Is = "FACTURA A" : referencia = "FCC-A-" : Concepto2 = "1"
                    Case Is = "NOTA DE DÉBITO A" : Concepto2 = "2" : referencia = "NDC-A-"
                    Case Is = "NOTA DE CRÉDITO A" : Concepto2 = "3" : referencia = "NCC-A-"

                    Case Is = "FACTURA B" : Concepto2 = "6" : referencia = "FCC-B-"
                    Case Is = "NOTA DE DÉBITO B" : Concepto2 = "7" : referencia = "NDC-B-"
                    Case Is = "NOTA DE CRÉDITO B" : Concepto2 = "8" : referencia = "NCC-B-"

                    Case Is = "FACTURA C" : Concepto2 = "11" : referencia = "FCC-C-"
                    Case Is = "NOTA DE DÉBITO C" : Concepto2 = "12" : referencia = "NDC-C-"
                    Case Is = "NOTA DE CRÉDITO C" : Concepto2 = "13" : referencia = "NCC-C-"

                    Case Is = "FACTURA M" : Concepto2 = "51" : referencia = "FCC-M-"
                    Case Is = "NOTA DE DÉBITO M" : Concepto2 = "52" : referencia = "NDC-M-"
                    Case Is = "NOTA DE CRÉDITO M" : Concepto2 = "53" : referencia = "NCC-M-"

                        ' FCE
                    Case Is = "FCE FACTURA A" : referencia = "FCE-A-"
                        Concepto2 = "201"
                    Case Is = "FCE NOTA DE DÉBITO A" : Concepto2 = "202" : referencia = "NDE-A-"
                    Case Is = "FCE NOTA DE CRÉDITO A" : Concepto2 = "203" : referencia = "NCE-A-"

                    Case Is = "FCE FACTURA B" : referencia = "FCE-B-"
                        Concepto2 = "206"
                    Case Is = "FCE NOTA DE DÉBITO B" : Concepto2 = "207" : referencia = "NDE-B-"
                    Case Is = "FCE NOTA DE CRÉDITO B" : Concepto2 = "208" : referencia = "NCE-B-"

                    Case Is = "FCE FACTURA C" : referencia = "FCE-C-"
                        Concepto2 = "211"
                    Case Is = "FCE NOTA DE DÉBITO C" : Concepto2 = "212" : referencia = "NDE-C-"
                    Case Is = "FCE NOTA DE CRÉDITO C" : Concepto2 = "213" : referencia = "NCE-C-"

                End Select

                ' Finds the voucher by its full reference, skipping rows where PROVEEDOR_B is 1.
                ' Single quotes are doubled before the text goes into the SQL string. The helper
                ' returns ID_CP, and "..." is the value this code treats as "no row".
                Dim IDCOM As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA,CAE,PROVEEDOR_B from [CP] where PROVEEDOR_B <> 1 AND REFERENCIA='" & Replace(referencia & USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4) & "-" & USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8), "'", "''") & "'", "ID_CP")
                If IDCOM <> "..." Then
                    ' IDCOM is known to be something other than "...", so it is converted to the
                    ' numeric key used by the UPDATE.
                    Dim ID_CP As Integer = CInt(IDCOM)

                    'Verificar si no ha sido aprobado el CAE
                    If USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ERROR_FE,PROVEEDOR_B from [CP] where ERROR_FE='Aprobado' and PROVEEDOR_B <> 1 AND ID_CP=" & IDCOM, "ID_CP") <> "..." Then
                        XtraMessageBox.Show("El comprobante ya se encuentra aprobado en el sistema actual, por favor verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    ' Answering No skips the whole assignment, with no message.
                    If XtraMessageBox.Show("Desea asignar el CAE otorgado por ARCA al comprobante seleccionado ?", "Asignación CAE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        'ES FACTURACION ELECTRONICA??
                        If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "P" Then


                            ' Everything from the request to the UPDATE sits inside this Try, so
                            ' any unexpected exception ends with its message shown by the outer
                            ' Catch.
                            Try
                                'procesa con el AFIP
                                Dim ProInI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                                Dim Intentos As Integer = 0

                                Select Case txtTC.Text.ToUpper

                                    Case Is = "FACTURA A" : referencia = "FCC-A-"
                                    Case Is = "NOTA DE DÉBITO A" : referencia = "NDC-A-"
                                    Case Is = "NOTA DE CRÉDITO A" : referencia = "NCC-A-"

                                    Case Is = "FACTURA B" : referencia = "FCC-B-"
                                    Case Is = "NOTA DE DÉBITO B" : referencia = "NDC-B-"
                                    Case Is = "NOTA DE CRÉDITO B" : referencia = "NCC-B-"

                                    Case Is = "FACTURA C" : referencia = "FCC-C-"
                                    Case Is = "NOTA DE DÉBITO C" : referencia = "NDC-C-"
                                    Case Is = "NOTA DE CRÉDITO C" : referencia = "NCC-C-"

                                    Case Is = "FACTURA M" : referencia = "FCC-M-"
                                    Case Is = "NOTA DE DÉBITO M" : referencia = "NDC-M-"
                                    Case Is = "NOTA DE CRÉDITO M" : referencia = "NCC-M-"


                                        ' FCE
                                    Case Is = "FCE FACTURA A" : referencia = "FCE-A-"
                                    Case Is = "FCE FACTURA B" : referencia = "FCE-B-"
                                    Case Is = "FCE FACTURA C" : referencia = "FCE-C-"

                                    Case Is = "FCE NOTA DE DÉBITO A" : referencia = "NDE-A-"
                                    Case Is = "FCE NOTA DE DÉBITO B" : referencia = "NDE-B-"
                                    Case Is = "FCE NOTA DE DÉBITO C" : referencia = "NDE-C-"

                                    Case Is = "FCE NOTA DE CRÉDITO A" : referencia = "NCE-A-"
                                    Case Is = "FCE NOTA DE CRÉDITO B" : referencia = "NCE-B-"
                                    Case Is = "FCE NOTA DE CRÉDITO C" : referencia = "NCE-C-"

                                End Select

                                ' Until here referencia held only the prefix, because the lookup
                                ' built the full reference inline. The REF sent to the helper is
                                ' the same REFERENCIA that was matched in CP.
                                referencia = referencia & USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4) & "-" & USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)

                                StatusFE = "Pendiente"
                                ErrorFE = ""

                                ProInI.WriteString("FE", "SISDB", "LanraTro")
                                ProInI.WriteString("FE", "REF", referencia)
                                ProInI.WriteString("FE", "CAE", "")
                                ProInI.WriteString("FE", "FCAE", "")
                                ProInI.WriteString("FE", "CMD", "2")
                                ' CMD1 to CMD10 are set to "?" before the request, so values left
                                ' from an earlier response can't be read as this one. CMD9 and
                                ' CMD10 stay "?" if the helper does not write them.
                                ProInI.WriteString("FE", "CMD1", "?")
                                ProInI.WriteString("FE", "CMD2", "?")
                                ProInI.WriteString("FE", "CMD3", "?")
                                ProInI.WriteString("FE", "CMD4", "?")
                                ProInI.WriteString("FE", "CMD5", "?")
                                ProInI.WriteString("FE", "CMD6", "?")
                                ProInI.WriteString("FE", "CMD7", "?")
                                ProInI.WriteString("FE", "CMD8", "?")
                                ProInI.WriteString("FE", "CMD9", "?")
                                ProInI.WriteString("FE", "CMD10", "?")

                                System.Threading.Thread.Sleep(50)

                                ' Starts the helper for the assignment in the same way as the
                                ' query branch.
                                ProcessHelper.ManejarProcesoVELNEVEX()

                                ' Same wait as in the query branch. It ends when CAE is
                                ' non-empty or the attempts run out, and CAE was emptied above.
                                While ProInI.GetString("FE", "CAE", "") = ""
                                    Intentos = Intentos + 1
                                    If Intentos > 3000 Then MsgBox("No se recibió respuesta del servicio de facturación electrónica.") : Exit Sub
                                    System.Threading.Thread.Sleep(100)
                                End While

                                System.Threading.Thread.Sleep(400)

                                Dim CAE As String = ProInI.GetString("FE", "CAE", "")

                                'VALIDAR SI HUBO ERROR
                                If CAE.StartsWith("?") Then
                                    'HUBO ERROR

                                    Dim MsgUSER As String

                                    ' Same table of error codes as the query branch. Both copies
                                    ' must be kept in step when a code is added.
                                    Select Case CAE
                                        Case ("?0") : MsgUSER = "No se encontró en sistema"
                                        Case ("?1") : MsgUSER = "No se encontró el comprobante en la BD"
                                        Case ("?2") : MsgUSER = "Error al devolver información del comprobante en la BD"
                                        Case ("?3") : MsgUSER = "El número de DNI del receptor es incorrecto"
                                        Case ("?4") : MsgUSER = "No se pudo obtener el CAE del comprobante solicitado"
                                        Case ("?5") : MsgUSER = "No se pudo obtener el ultimo número de comprobante emitido en ARCA"
                                        Case ("?6") : MsgUSER = "Error al actualizar CAE en BD"
                                        Case ("?7") : MsgUSER = "Error al actualizar CAE sin autorizar en BD"
                                        Case ("?8") : MsgUSER = "Error al ejecutar la solicitud del CAE"
                                        Case ("?9") : MsgUSER = "No se encontró el número de comando"
                                        Case ("?10") : MsgUSER = "No se pudo obtener referencia enviada"
                                        Case ("?11") : MsgUSER = "Error al ejecutar la solicitud del CAE"
                                        Case ("?12") : MsgUSER = "No se encontró el número de comando especificado"
                                        Case ("?13") : MsgUSER = "No se especificó un número de comando"
                                        Case ("?14") : MsgUSER = "Error al recuperar los datos de ARCA"
                                        Case ("?15") : MsgUSER = "No se encontró el cliente en la BD"
                                        Case Else : MsgUSER = CAE

                                    End Select

                                    MsgBox(MsgUSER)
                                    Exit Sub
                                ElseIf ProInI.GetString("FE", "CAE", "???") = "okne" Then
                                    'HUBO ERROR

                                    XtraMessageBox.Show("El comprobante no existe en el sistema, por favor verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    ' "okne" stops the assignment before anything is read from
                                    ' CMD9 or CMD10.
                                    Exit Sub
                                End If

                                ' CMD9 is stored in column CAE and CMD10 in FECHA_CAE. If the
                                ' helper did not write them, "?" is stored, since they were preset
                                ' above.
                                Dim Numero_CAE As String = ProInI.GetString("FE", "CMD9", "???")
                                Dim Vto_CAE As String = ProInI.GetString("FE", "CMD10", "???")

                                'ACTUALIZA
                                Dim Nota_Fiscal As String = "C.A.E. N° " & Numero_CAE & " - C.A.E. Vto. " & Vto_CAE

                                ' This must stay "Aprobado" to match the already-approved check
                                ' made before the confirmation.
                                Dim CAEESTADO As String = "Aprobado"

                                'Actualiza el comprobante


                                Try
                                    ' Updates the row found by the lookup, doubling quotes in the
                                    ' helper's values. STATUS_FE gets the text "C.A.E. N° <CMD9> -
                                    ' C.A.E. Vto. <CMD10>". A False result ends the sub without a
                                    ' message from this form.
                                    If Not USR_SQL.EJECUTAR_SQL("update [CP] set CAE='" & Replace(Numero_CAE, "'", "''") & "',FECHA_CAE='" & Replace(Vto_CAE, "'", "''") & "',STATUS_FE='" & Replace(Nota_Fiscal, "'", "''") & "',ERROR_FE='" & CAEESTADO & "' WHERE ID_CP=" & ID_CP) Then
                                        Exit Sub
                                    End If
                                Catch ex As Exception
                                    ' The exception text is replaced by a fixed message, and the
                                    ' success message is skipped.
                                    MsgBox("Error al actualizar el ASIGNAR CAE")
                                    Exit Sub
                                End Try

                                ' Reached only when EJECUTAR_SQL returned True.
                                XtraMessageBox.Show("El proceso se realizó correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                        Else
                            ' When FAC_MODO is not "P", confirming the assignment does nothing.
                            Exit Sub
                        End If

                    End If
                Else

                    ' Also shown when the only row with that reference has PROVEEDOR_B = 1,
                    ' because the lookup excludes such rows.
                    XtraMessageBox.Show("El comprobante no existe en el sistema, por favor verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    Exit Sub
                End If

        End Select

    End Sub

    Private Sub CERRAR()
        ' Must be set before Close, because Close raises FormClosing, and that handler cancels a
        ' user close while this flag is False.
        m_cancelar = True
        Me.Close()
    End Sub

End Class
