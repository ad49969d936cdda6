' Partial form class that turns a quote into a work order and handles the quote form's other
' buttons. GENERAR_OT picks a free order number, inserts the [OT] header, reads its ID back
' through the built REFERENCIA, then inserts one [OT ITEMS] row per grid line. Depending on system
' parameters, it also registers "C-" articles in the daily order note and in spare-part tracking.
' The other handlers print the proforma, build a WhatsApp reminder link, recolor the status lookup
' and open dialogs. Dialogs get their input through USR_VariablesGlobalesProyecto fields that are
' set before ShowDialog.
Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "VARIABLES GLOBALES DE FORMULARIO"


#End Region


    ''' <summary>
    ''' Returns True only after the header and every item row are inserted. An item failure removes
    ''' what was written, but an exception outside the item loop only shows the message and returns
    ''' False.
    ''' </summary>
    Private Function GENERAR_OT() As Boolean
        Try

            Dim SQL As String


            ' The order type is the "OT" comprobante type. Body worker, painter and order state
            ' are the rows named "N/A", so a new order starts with none of them set.
            Dim IDTIPOCOMPTE As String = USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "TC", "ID_TC", "OT", True)
            Dim IDCHAPISTA As String = USR_SQL.DEVOLUCION_PRIMARIA("CHAPISTAS", "CHAPISTA", "ID_CHAPISTA", "N/A", True)
            Dim IDPINTOR As String = USR_SQL.DEVOLUCION_PRIMARIA("PINTORES", "PINTOR", "ID_PINTOR", "N/A", True)
            Dim IDESTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("ESTADOS OT", "EO", "ID_EO", "N/A", True)


            ' The candidate number comes from DEVOLUCION_PROXIMO_OT, padded to 8 digits.
            Dim NRO As String = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_OT(), 8)
            Dim NRO_OT As String


            Dim REFERENCIA_OT As String
            Dim TALONARIO_OT As String
            ' While CONTROL_NUM returns False for the candidate, it is advanced by one and
            ' re-padded. For example, 00000041 rejected gives 00000042, which is checked again.
            While (Sis_ControlNum.CONTROL_NUM("OT", NRO) = False)
                NRO = USR_SQL.MASCARA_CEROS(CInt(NRO) + 1, 8)
            End While

            ' NRO_OT keeps the bare order number before NRO is reused for the quote reference
            ' below.
            NRO_OT = NRO
            REFERENCIA_OT = ""
            ' The booklet number comes from control key TAL_OT, padded to 4 digits. A non-numeric
            ' value makes CInt throw into the outer Catch.
            TALONARIO_OT = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_OT", "N")), 4)
            ' For example, TALONARIO_OT 0003 and NRO 00000042 give "OTC-X-0003-00000042". This is stored
            ' as REFERENCIA and later used to find the new ID_OT, so it must identify one order.
            REFERENCIA_OT = "OTC-X-" & TALONARIO_OT & "-" & NRO

            ' NRO now holds the quote reference and is stored in CONTROL. The number itself was
            ' already kept in NRO_OT.
            NRO = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            ' The checkbox becomes 1 or 0 for the TIE_OR_B bit column.
            Dim TieneOR As Integer
            If txtTieneOR.CheckState = CheckState.Checked Then
                TieneOR = 1
            Else
                TieneOR = 0
            End If

            ' FECHA, FECHA_VENC and FECHA_ENTREGA all take the server date, and LETRA is fixed to
            ' 'X'. TALONARIO and NRO are stored as integers, so 0003 and 00000042 become 3 and 42.
            ' CONTROL receives the quote reference and REFERENCIA the order reference. ID_PRE is
            ' looked up by the quote's booklet and number. Lookup editor values are written
            ' unquoted, so each must hold a value.
            SQL = "insert into [OT] (FECHA,ID_ENTIDAD,ID_TC,LETRA,TALONARIO,NRO,CONTROL,FECHA_VENC,REFERENCIA,CONCEPTO_B,PROVEEDOR_B,ID_VEHICULO,TIENE_OR_B,ID_CAUSA,ID_SEGURO,ID_USUARIO,NRO_PAÑOS,ID_CHAPISTA,ID_PINTOR,OBSERVACIONES,ANULADA_B,CERRADA_B,ID_PRE,REP_SEGURO_B,ID_EO,DIAS_TALTEDEX,DIAS_DM,KMS,FECHA_ENTREGA) values (" & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "'," & GridLookUpEditEntidades.EditValue & "," & IDTIPOCOMPTE & "," & "'X'," & CInt(TALONARIO_OT) & "," & CInt(NRO_OT) & ",'" & Replace(NRO, "'", "''") & "','" & SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "','" & Replace(REFERENCIA_OT, "'", "''") & "',0,0," & GridLookUpEditVEHICULOS.EditValue & "," & TieneOR & "," & GridLookUpEditCAUSAS.EditValue & "," & GridLookUpEditSEGUROS.EditValue & "," & GridLookUpEditUSUARIOS.EditValue & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtNroPaños.Text) & "," & IDCHAPISTA & "," & IDPINTOR & ",'" & Replace(txtObservaciones.Text, "'", "''") & "',0,0," & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(txtNroTalonario.Text) & "' and NRO='" & CInt(txtNroComprobante.Text) & "'", "ID_PRE") & "," & 0 & "," & IDESTADO & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtDiasTaltedex.Text) & "," & 0 & "," & CInt(txtKMS.Text) & ",'" & SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "'" & ")"

            ' If the header insert fails, nothing has been written yet, so the method just returns
            ' False.
            If USR_SQL.EJECUTAR_SQL(SQL) = False Then
                Return False
            End If

            ' IdOT is the key for every item insert, tracking entry and cleanup delete below.
            Dim IdOT As Integer = USR_SQL.DEVOLUCION_PRIMARIA("OT", "REFERENCIA", "ID_OT", REFERENCIA_OT, True)
            Dim IdProveedor As String

            ' The loop ends at RowCount - 2, so the bottom grid row is never inserted. With 4
            ' rows, indexes 0 to 2 are processed.
            For ii = 0 To GridViewITEMS.RowCount - 2
                ' A failure on any item shows the error, deletes the order header and the items
                ' already inserted, as OrdenTrabajo discards a new order, and returns False.
                Try

                    ' The article's supplier is only used by the two optional registrations below.
                    IdProveedor = USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ID_PROVEEDOR", GridViewITEMS.GetRowCellValue(ii, "ID_ARTICULO"), False)

                    ' Each item is assigned to 'Pintor' with FUERA_B and RECIBIDO_B at 0. A null
                    ' description becomes an empty string through the & "" concatenation, and its
                    ' quotes are doubled.
                    If USR_SQL.EJECUTAR_SQL("insert into [OT ITEMS] (ID_OT,ID_ARTICULO,DESCRIPCION,CANTIDAD,ASIGNADOA,FUERA_B,ID_ACCION,RECIBIDO_B) values (" & "" & IdOT & "," & CDbl(GridViewITEMS.GetRowCellValue(ii, "ID_ARTICULO")) & "," & "'" & Replace(GridViewITEMS.GetRowCellValue(ii, "DESCRIPCION") & "", "'", "''") & "'" & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(ii, "CANTIDAD"))) & ",'Pintor'" & ",0" & "," & CDbl(GridViewITEMS.GetRowCellValue(ii, "ID_ACCION")) & ",0" & ")") = False Then
                        USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [OT ITEMS] where ID_OT=@p0", IdOT)
                        USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [OT] where ID_OT=@p0", IdOT)
                        Return False
                    End If
                    ' There are two 50 ms pauses per item, so ten items add about one second of
                    ' sleep.
                    System.Threading.Thread.Sleep(50)

                    ' This runs only when OT_SEG_AVANZ is "S" and the article's display text
                    ' starts with "C-". The entry is keyed by REFERENCIA_OT. A failure only warns;
                    ' the loop continues and the order is kept.
                    If USR_SQL.PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" AndAlso GridViewITEMS.GetRowCellDisplayText(ii, "ID_ARTICULO").StartsWith("C-") Then
                        If USR_SQL.INGRESAR_NPD(GridViewITEMS.GetRowCellValue(ii, "ID_ARTICULO"), GridViewITEMS.GetRowCellValue(ii, "CANTIDAD"), REFERENCIA_OT, IdProveedor) = False Then
                            DevExpress.XtraEditors.XtraMessageBox.Show("Hubo un error al ingresar un artículo a la nota de pedido diario de la orden.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                    ' This runs only when OT_SEGREP is "S", with the same "C-" test, and the entry
                    ' is keyed by IdOT. As above, a failure only shows a warning, with the same
                    ' text as the note warning.
                    If USR_SQL.PARAMETRO_SISTEMA("OT_SEGREP") = "S" AndAlso GridViewITEMS.GetRowCellDisplayText(ii, "ID_ARTICULO").StartsWith("C-") Then
                        If USR_SQL.INGRESAR_SEG_REPUESTO(IdOT, CDbl(GridViewITEMS.GetRowCellValue(ii, "ID_ARTICULO")), IdProveedor, GridViewITEMS.GetRowCellValue(ii, "CANTIDAD")) = False Then
                            DevExpress.XtraEditors.XtraMessageBox.Show("Hubo un error al ingresar un artículo a la nota de pedido diario de la orden.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                    System.Threading.Thread.Sleep(50)
                Catch ex As Exception
                    MsgBox(Err.Description)
                    Err.Clear()
                    USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [OT ITEMS] where ID_OT=@p0", IdOT)
                    USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [OT] where ID_OT=@p0", IdOT)
                    Return False
                End Try
            Next

            Return True
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
            Return False
        End Try
    End Function


#Region "EMISION DE SIN ESTILO"

    Private Sub btnProforma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProforma.Click
        EMITIR_PROFORMA()
    End Sub
    ''' <summary>
    ''' Prints Proforma.rpt filtered to this quote's ID_PRE, in dialog mode with 3 copies.
    ''' Parameters are joined with "&amp;": company, quote number as "booklet - number", three
    ''' company lines split by CRLF, and DIAS_PRE. DIAS_PRE is the day count from the voucher date
    ''' to the expiry date; for example, a 15-day gap gives 15.
    ''' </summary>
    Private Sub EMITIR_PROFORMA()
        Me.Cursor = Cursors.WaitCursor

        With Reportes
            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Proforma.rpt"
            .RPT_FiltroSQL = "{VISTA_PRE.ID_PRE}=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(txtNroTalonario.Text) & "' and NRO='" & CInt(txtNroComprobante.Text) & "'", "ID_PRE")
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 3
            .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "NRO_PRE=" & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & vbCrLf & USR_VariablesGlobalesProyecto.msLinea2 & vbCrLf & USR_VariablesGlobalesProyecto.msLinea3 & "&" & "DIAS_PRE=" & DateDiff(DateInterval.Day, txtFechaComprobante.DateTime, txtFechaVencimiento.DateTime)
            .ShowDialog()
            ' Disposing the default form instance after the dialog closes lets the next use create
            ' a fresh one.
            .Dispose()
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region


    ''' <summary>
    ''' Opens the mail dialog for the appointment and disposes it when it closes.
    ''' </summary>
    Private Sub btnEnviarTurno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarTurno.Click
        With EnviarMailTurno
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Builds a hand-encoded WhatsApp message, with %20 for spaces, %0D%0A for line breaks and *
    ''' for bold. It fills the message from the appointment's start date and subject and the quote's
    ''' REFERENCIA, then opens the send link.
    ''' </summary>
    Private Sub btnEnviarWP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarWP.Click
        Dim Mensaje As String
        Mensaje = "*Recordatorio%20de%20Turno* %0D%0A%0D%0A"
        Mensaje = Mensaje & "*" & Replace(USR_SQL.PARAMETRO_SISTEMA("TITULOEMPRESA"), " ", "%20") & "*%20le%20recuerda%20los%20datos%20de%20su%20reserva.%0D%0A%0D%0A"

        Dim ID_PRE_LEIDO As Integer
        Dim Fecha As String
        Dim Datos() As String
        Dim DatosReserva As String
        Dim Observaciones As String
        Dim Phone As String
        Dim Link As String

        ' ID_PRE_LEIDO holds the quote's ID_PRE (IdNexoItemLocal, the appointment's ID_PRE that
        ' CONTROL_TURNOS found to show this button). It is the key for the appointment and
        ' reference lookups below.
        ID_PRE_LEIDO = IdNexoItemLocal
        Fecha = USR_SQL.DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "StartDate", ID_PRE_LEIDO, False)
        DatosReserva = USR_SQL.DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "Subject", ID_PRE_LEIDO, False)
        Observaciones = USR_SQL.DEVOLUCION_PRIMARIA("PRE", "ID_PRE", "REFERENCIA", ID_PRE_LEIDO, False)

        Dim Dia As String
        Dim Hora As String

        ' This depends on StartDate's text form. For a value shaped "dd/mm/yyyy hh:mm:ss", Dia
        ' gets the first 10 characters, and Hora gets the space at position 11 plus "hh:mm".
        Dia = Mid(Fecha, 1, 10)
        Hora = Mid(Fecha, 11, 6)
        ' The appointment subject is split on spaces. The message uses words 0, 3 and 4; missing
        ' words up to the fifth show as empty.
        Datos = (DatosReserva & "").Split(" ")
        If Datos.Length < 5 Then ReDim Preserve Datos(4)

        Mensaje = Mensaje & "Datos%20de%20la%20reserva%20:" & "%0D%0A%0D%0A" & "Patente%20" & Datos(0) & "%20" & "%0D%0A" & Datos(3) & "%20" & Datos(4) & "%0D%0A" & "Presupuesto:%20" & Observaciones & "%0D%0A%0D%0A"

        Mensaje = Mensaje & "*Fecha%20y%20Hora%20de%20Reserva:%20" & Dia & "%20->%20" & Hora & "%20Hs.*%20%0D%0A%0D%0A%0D%0A"

        Mensaje = Mensaje & "*IMPORTANTE:%20Por%20favor%20traer%20el%20vehiculo%20limpio.%20Confirmar%20el%20turno%20vía%20WhatsApp%20indicando%20el%20número%20de%20patente.*%0D%0A%0D%0A%0D%0A"

        Mensaje = Mensaje & "Mensaje%20enviado%20mediante%20LanraTro®%20Web%20Service"

        ' The mobile number comes from the selected entity. An empty value stops the send with a
        ' warning.
        Phone = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "TEL_CEL", GridLookUpEditEntidades.EditValue, False)

        If Phone = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar un número de celular válido para enviar por WhatsApp.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim ArchivoVariablesLocal As Object
        Dim PrefijoCelular As String
        ' When config.ini section IDE key TUR_WP9 is "S", a "9" is placed between the country code
        ' 54 and the stored number. Any other value, including the "?" default, adds nothing.
        ArchivoVariablesLocal = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        With ArchivoVariablesLocal
            If .GetString("IDE", "TUR_WP9", "?") = "S" Then
                PrefijoCelular = "9"
            Else
                PrefijoCelular = ""
            End If
        End With


        Link = "https://api.whatsapp.com/send?phone=54" & PrefijoCelular & Phone & "&text=" & Mensaje

        ' Spaces left in values inserted unencoded, such as the reference, subject words or phone,
        ' are turned into %20 here.
        Link = Replace(Link, " ", "%20")

        ' Starting the URL opens it in the system's default handler for https links.
        System.Diagnostics.Process.Start(Link)
    End Sub


    Private Sub GridLookUpEditEP_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEP.EditValueChanged
        ' Values whose text starts with "[S" leave the colors unchanged.
        If GridLookUpEditEP.EditValue.ToString.StartsWith("[S") Then Exit Sub
        ' The back color comes from the status row's stored RGB integer. TXTBN 0 selects black
        ' text, and any other value selects white.
        GridLookUpEditEP.BackColor = System.Drawing.Color.FromArgb(CInt(USR_SQL.DEVOLUCION_PRIMARIA("ESTADOS PRE", "ID_EP", "RGB", GridLookUpEditEP.EditValue, False)))
        If USR_SQL.DEVOLUCION_PRIMARIA("ESTADOS PRE", "ID_EP", "TXTBN", GridLookUpEditEP.EditValue, False) = 0 Then
            GridLookUpEditEP.ForeColor = System.Drawing.Color.Black
        Else
            GridLookUpEditEP.ForeColor = System.Drawing.Color.White
        End If
    End Sub

    Private Sub btnHistorial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistorial.Click
        ' Nothing happens without a vehicle or while the history form is already open. The vehicle
        ' ID is passed to that form through a global field.
        If GridLookUpEditVEHICULOS.Text = "" Then Exit Sub
        If SIS_FuncionesGenerales.EstaAbierto(HistorialVehiculo) Then
            Return
        End If
        USR_VariablesGlobalesProyecto.IdVehiculoViaPre = GridLookUpEditVEHICULOS.EditValue

        With HistorialVehiculo
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub btnAjustarRepuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjustarRepuestos.Click

        ' The quote ID is passed to the adjustment dialog through a global. After it closes,
        ' totals are recomputed with ActualizarImportes set, the events button is refreshed and
        ' the record is saved.
        USR_VariablesGlobalesProyecto.IdPreAjusteRep = IdNexoItemLocal

        With AjustarRepuestos
            .ShowDialog()
            .Dispose()
        End With

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        ACTUALIZAR_BOTON_SUCESOS()

        If Me.ACTUALIZAR_REGISTRO = False Then
            Exit Sub
        End If

    End Sub

    Private Sub ACTUALIZA_CONTADORES()
        ' For example, 120 typed characters show "120 de 4000 car.". This runs on both
        ' EditValueChanged and KeyUp so the counter follows every keystroke.
        CONTADOR_RESPUESTA.Text = txtObservaciones.Text.Length & " de 4000 car."
        CONTADOR_RESPUESTA.Refresh()
    End Sub

    Private Sub txtObservaciones_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObservaciones.EditValueChanged
        ACTUALIZA_CONTADORES()
    End Sub

    Private Sub txtObservaciones_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObservaciones.KeyUp
        ACTUALIZA_CONTADORES()
    End Sub

    Private Sub txtTieneOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTieneOR.CheckedChanged
        ' Unchecking the OR box clears the claim number, so no claim number stays on a quote
        ' without OR.
        If txtTieneOR.Checked = False Then
            txtNroSiniestro.Text = ""
        End If
    End Sub

    Private Sub btnAvisoDebito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvisoDebito.Click
        ' On Yes, the record is saved first, and a failed save stops everything, including the
        ' button refresh. Totals and adjusted totals are recomputed, and the mode globals are set
        ' before the debit notice dialog reads them. ACTUALIZAR_BOTON_FACTURAS runs after both a
        ' Yes and a No answer.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea generar un aviso de débito asociado a este presupuesto ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If Me.ACTUALIZAR_REGISTRO = False Then
                Exit Sub
            End If

            ACTUALIZAR_IMPORTES()
            ActualizarImportesAjustado = True
            Me.ACTUALIZAR_IMPORTES_AJUSTADOS()

            USR_VariablesGlobalesProyecto.mbFacManual = False
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            USR_VariablesGlobalesProyecto.mbAvisoDebito = True
            USR_VariablesGlobalesProyecto.EsProveedor = False
            USR_VariablesGlobalesProyecto.EnNegro = False

            With AvisoDebitoCredito
                .ShowDialog()
                .Dispose()
            End With

        End If

        ACTUALIZAR_BOTON_FACTURAS()
    End Sub

    Private Sub btnAvisoDebitoVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvisoDebitoVer.Click
        ' Opens the list of notices linked to the quote and disposes it on close.
        With PresupuestoAvisos
            .ShowDialog()
            .Dispose()
        End With
    End Sub


End Class
