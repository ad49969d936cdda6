' Handles the item form's keyboard shortcuts, button bar and a few editor events. F11/F12 and the
' button bar lead to GUARDAR, CERRAR or a save-and-new branch, which set the four m_ flags and
' close the form, so the flags record what closing meant. "Generar PDF" requires a CAE, builds a
' QR and file path, fills a Reportes instance with a template, an SQL filter and an &-joined
' parameter string, stores the barcode in CP, then shows, prints or emails the report. Other
' handlers set due date and payment mode from the entity's terms, cache the price-list discount
' and buffer scanned digits to offer creating unknown articles.
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Picks RadioGroupFormaImputacion index 0 or 1 and, for new vouchers, the due date. When
    ''' editing it only compares the two dates on screen; when adding it reads the entity's
    ''' MODALIDAD_PAGO as a number of days.
    ''' </summary>
    Private Sub SETEAR_FECHA_VENCIMIENTO()

        If mbAddNewFlag = False Then
            If CDate(Me.txtFechaComprobante.Text) = CDate(Me.txtFechaVencimiento.Text) Then
                ' mbFacManual is forced True around the index change and restored afterwards, so
                ' anything reading it during that change sees manual mode.
                Dim mbFacManualPrevio As Boolean
                mbFacManualPrevio = mbFacManual
                mbFacManual = True
                Me.RadioGroupFormaImputacion.SelectedIndex = 0
                mbFacManual = mbFacManualPrevio
            Else
                Me.RadioGroupFormaImputacion.SelectedIndex = 1
            End If
            Exit Sub
        End If

        If IsNothing(Me.GridLookUpEditEntidades.EditValue) Then
            Exit Sub
        End If

        ' A placeholder entity, text starting with "[" or empty text means no real entity, so date
        ' and mode stay as they are.
        If Me.GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or Me.GridLookUpEditEntidades.Text.StartsWith("[") = True Or Me.GridLookUpEditEntidades.Text = "" Then
            Exit Sub
        End If

        Dim sPLAZO As String
        sPLAZO = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "MODALIDAD_PAGO", GridLookUpEditEntidades.EditValue, False)
        ' "..." is taken as no value found; past this point CInt needs a whole number of days.
        If sPLAZO = "..." Then Exit Sub
        ' Zero days selects index 0, the same index used above when both dates match; any other
        ' value selects 1. Example: 30 days gives index 1 and, unless manual, a voucher dated 1
        ' March gets a due date of 31 March.
        If CInt(sPLAZO) = 0 Then Me.RadioGroupFormaImputacion.SelectedIndex = 0 Else Me.RadioGroupFormaImputacion.SelectedIndex = 1

        If mbFacManual = False Then
            Me.txtFechaVencimiento.DateTime = DateAdd(DateInterval.Day, CInt(sPLAZO), CDate(Me.txtFechaComprobante.Text))
        Else
            ' In manual mode the typed due date is kept and only the label follows it: equal dates
            ' show CONTADO, different ones CUENTA CORRIENTE.
            If CDate(Me.txtFechaComprobante.Text) = CDate(Me.txtFechaVencimiento.Text) Then
                Me.lblTipoOperacion.Text = "[ CONTADO ]"
            Else
                Me.lblTipoOperacion.Text = "[ CUENTA CORRIENTE ]"
            End If
        End If

    End Sub

    ''' <summary>
    ''' While FocalizarGrilla is True, the next tick focuses the items grid, selects row index 1,
    ''' moves to the first visible column and clears the flag, so it acts once per request.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If FocalizarGrilla = True Then
            Me.GridViewITEMS.Focus()
            Me.GridViewITEMS.SelectRow(1)
            Me.GridViewITEMS.FocusedColumn = Me.GridViewITEMS.VisibleColumns(0)
            FocalizarGrilla = False
            Me.GridViewITEMS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each key first moves focus to BOTONERA and records in CaptionBotonera the caption of the
    ''' matching button, as BOTONERA_ButtonClick does for clicks.
    ''' </summary>
    Private Sub ComprobantesItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Me.BOTONERA.Focus()
                ' Saving proceeds only when ENVIAR_A_FACTURAR returns True; the caption recorded
                ' for F11 is always the Facturar one.
                If ENVIAR_A_FACTURAR() = True Then
                    CaptionBotonera = "(F11) Facturar y Cerrar"
                    GUARDAR()
                End If
            Case Keys.F12
                Me.BOTONERA.Focus()
                CaptionBotonera = "(F12) Salir"
                ' Pending edits in the focused grid row are discarded before closing.
                GridViewITEMS.CancelUpdateCurrentRow()
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Close without saving: m_cambios and m_guardar False, m_cancelar True.
    ''' </summary>
    Private Sub CERRAR()

        Me.m_cambios = False
        Me.m_confirmar = False
        Me.m_guardar = False
        Me.m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close: m_cambios, m_guardar and m_cancelar all True; the "Agregar Nuevo" branch
    ''' below differs only by leaving m_cancelar False.
    ''' </summary>
    Private Sub GUARDAR()
        Me.m_cambios = True
        Me.m_confirmar = False
        Me.m_guardar = True
        Me.m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's caption text, so a caption change must be matched in
    ''' these Case labels. CloseEditor runs first so a value still being typed in the grid is
    ''' committed.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Me.CaptionBotonera = e.Button.Caption
        Me.GridViewITEMS.CloseEditor()

        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar", "(F11) Facturar y Cerrar"
                If ENVIAR_A_FACTURAR() = False Then Exit Sub
                Me.GUARDAR()

            Case "Guardar y Agregar Nuevo", "Facturar y Agregar Nuevo"
                Me.m_cambios = True
                Me.m_confirmar = False
                Me.m_guardar = True
                Me.m_cancelar = False
                Me.Close()

            Case "Cancelar", "(F12) Salir"
                Me.GridViewITEMS.CancelUpdateCurrentRow()
                Me.CERRAR()

            Case "Reimprimir"
                Leyenda = "ES COPIA FIEL"
                IMPRIMIR_COMPROBANTE()

            Case "Remito"
                VER_REMITO()

            Case "Datos Adicionales"
                ' msIdCP is set to this voucher's id before the dialog opens.
                msIdCP = IdNexoItemLocal
                DatosAdicionales.ShowDialog()
                DatosAdicionales.Dispose()

            Case "Generar PDF"

                Dim fileQR As String
                Dim fileNamePDF As String


                ' A NULL CAE means the voucher is not authorised yet; the QR needs the CAE, so
                ' generation stops here.
                If IsDBNull(DEVOLUCION_PRIMARIA_SQL("Select ID_CP,CAE from [CP] where ID_CP=" & IdNexoItemLocal, "CAE")) Then
                    XtraMessageBox.Show("El comprobante se encuentra pendiente de autorización, autorice dicho comprobante desde solicitud de CAE.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' QR and PDF share a base path: FEPPDF folder, Referencia, a dash and the entity
                ' text without "/". Example: Referencia "A-0001" and entity "ACME S/A" give
                ' A-0001-ACME SA, plus ".pdf" for the PDF.
                fileQR = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(Me.GridLookUpEditEntidades.Text, "/", "")

                ' GENERO EL QR PORQUE NECEISTO LA RUTA PARA ESTAMPARLA EN PDF
                GENERAR_QR(fileQR, tbl.Rows(0)("CAE").ToString)

                fileNamePDF = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(Me.GridLookUpEditEntidades.Text, "/", "") & ".pdf"

                ' An older PDF with the same name is deleted, then a half-second pause before the
                ' report writes the new one.
                If File.Exists(fileNamePDF) Then
                    File.Delete(fileNamePDF)
                    System.Threading.Thread.Sleep(500)
                End If

                Dim oRPT As Reportes = Reportes

                Dim miTIPOCOMPROBANTE As Integer
                ' The key is TC text, a space and the letter, e.g. "Factura" and "B" give "Factura
                ' B", hence 6; each FCE code is the plain code plus 200, and unmatched text gives
                ' 0.
                Select Case Me.txtTC.Text & " " & Me.txtLETRA.Text
                    Case "Factura A" : miTIPOCOMPROBANTE = 1
                    Case "Nota de Débito A" : miTIPOCOMPROBANTE = 2
                    Case "Nota de Crédito A" : miTIPOCOMPROBANTE = 3
                    Case "Factura B" : miTIPOCOMPROBANTE = 6
                    Case "Nota de Débito B" : miTIPOCOMPROBANTE = 7
                    Case "Nota de Crédito B" : miTIPOCOMPROBANTE = 8
                    Case "Factura C" : miTIPOCOMPROBANTE = 11
                    Case "Nota de Débito C" : miTIPOCOMPROBANTE = 12
                    Case "Nota de Crédito C" : miTIPOCOMPROBANTE = 13

                    Case "FCE Factura A" : miTIPOCOMPROBANTE = 201
                    Case "FCE Nota de Débito A" : miTIPOCOMPROBANTE = 202
                    Case "FCE Nota de Crédito A" : miTIPOCOMPROBANTE = 203
                    Case "FCE Factura B" : miTIPOCOMPROBANTE = 206
                    Case "FCE Nota de Débito B" : miTIPOCOMPROBANTE = 207
                    Case "FCE Nota de Crédito B" : miTIPOCOMPROBANTE = 208
                    Case "FCE Factura C" : miTIPOCOMPROBANTE = 211
                    Case "FCE Nota de Débito C" : miTIPOCOMPROBANTE = 212
                    Case "FCE Nota de Crédito C" : miTIPOCOMPROBANTE = 213
                    Case Else
                        miTIPOCOMPROBANTE = 0
                End Select

                ' Only an FCE issuer whose TC starts with "FCE" gets the FEC<letter>.rpt template;
                ' every other case uses FE<letter>.rpt.
                If EsEmisorFCE = True Then
                    If Me.txtTC.Text.StartsWith("FCE") = True Then
                        oRPT.RPT_Name = PathRPT & "FEC" & Me.txtLETRA.Text & ".rpt"
                    Else
                        oRPT.RPT_Name = PathRPT & "FE" & Me.txtLETRA.Text & ".rpt"
                    End If
                Else
                    oRPT.RPT_Name = PathRPT & "FE" & Me.txtLETRA.Text & ".rpt"
                End If


                oRPT.RPT_FiltroSQL = "{VISTA_CP.ID_CP}=" & IdNexoItemLocal

                Dim miCOMPROBANTE As String
                ' Only invoices get a reference of prefix, letter, talonario and number; notes get
                ' ".", which is then the key used to look up the remito.
                Select Case ComprobanteVenta
                    Case "Factura" : miCOMPROBANTE = "FCC-" & Me.txtLETRA.Text & "-" & Me.txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text
                    Case "FCE Factura" : miCOMPROBANTE = "FCE-" & Me.txtLETRA.Text & "-" & Me.txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text
                    Case "Nota de Débito", "FCE Nota de Débito" : miCOMPROBANTE = "."
                    Case "Nota de Crédito", "FCE Nota de Crédito" : miCOMPROBANTE = "."
                    Case Else : miCOMPROBANTE = "."
                End Select

                SelectorSalida.ShowDialog()
                SelectorSalida.Dispose()

                mbCancelar = False

                ' SalidaDatos is read after SelectorSalida closes; NINGUNA leaves before anything
                ' is written or shown.
                Select Case SalidaDatos
                    Case "PANTALLA" : oRPT.RPT_ModoImpresion = 4 : mImpresionSucursal.NombreImpresora = "Ninguna"
                    Case "PAPEL" : oRPT.RPT_ModoImpresion = 5 : mImpresionSucursal.NombreImpresora = "Ninguna"
                    Case "EMAIL" : oRPT.RPT_ModoImpresion = 6 : mImpresionSucursal.NombreImpresora = "Ninguna"
                    Case "NINGUNA" : Exit Sub
                End Select

                oRPT.RPT_QR = True
                oRPT.RPT_ViaPDF = True

                Dim sREMITO As String

                oRPT.RPT_PathPDF = fileNamePDF
                oRPT.RPT_CopiasImpresion = 1

                sREMITO = DEVOLUCION_PRIMARIA("REM", "REFERENCIA", "CONTROL", miCOMPROBANTE, True)
                ' Parameters form one &-separated name=value string; the amount in words is
                ' right-padded with "-" to 88 characters, and Leyenda carries whatever value it
                ' holds at this point.
                oRPT.RPT_Parametros = "IMPORTE_LETRAS=" & Numeros2Letras(CDbl(Me.txtTotal.Text), "Pesos").PadRight(88, "-"c) & "&LEYENDA_COPIA_FIEL=" & Leyenda & "&REMITO=" & sREMITO

                Dim miComprobanteBorde As String = ""
                Select Case ComprobanteVenta
                    Case "Factura" : miComprobanteBorde = "FACTURA"
                    Case "Nota de Débito" : miComprobanteBorde = "NOTA DEBITO"
                    Case "Nota de Crédito" : miComprobanteBorde = "NOTA CREDITO"
                    Case "FCE Factura" : miComprobanteBorde = "FACTURA DE CREDITO"
                    Case "FCE Nota de Débito" : miComprobanteBorde = "NOTA DE DEBITO ELECTRONICA"
                    Case "FCE Nota de Crédito" : miComprobanteBorde = "NOTA DE CREDITO ELECTRONICA"
                    Case Else : miComprobanteBorde = "?"
                End Select

                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&TIPO_COMPROBANTE=" & miComprobanteBorde & " N° " & Me.txtNroTalonario.Text & " - " & Me.txtNroComprobante.Text & "&LETRA=" & Me.txtLETRA.Text

                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&IB=" & PARAMETRO_SISTEMA("IB")
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&INIACT=" & PARAMETRO_SISTEMA("INIACT")
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&CUIT=" & PARAMETRO_SISTEMA("CUIT")

                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&EMPRESA=" & PARAMETRO_SISTEMA("RAZONSOCIAL")
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&EMP2=" & PARAMETRO_SISTEMA("LN1")
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&EMP3=" & PARAMETRO_SISTEMA("LN2")
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&EMP4=" & PARAMETRO_SISTEMA("LN3")

                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&UNIDAD=" & DEVOLUCION_DETALLE_UNIDAD_FE(IdNexoItemLocal)

                ' Arguments are the entity's CUIT without dashes, the type code and the talonario
                ' number; the double CInt turns text such as "0003" into 3.
                OBTENER_CODIGO_BARRAS(Replace(DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False), "-", ""), miTIPOCOMPROBANTE, CInt(CInt(txtNroTalonario.Text).ToString))

                Dim dIVA As Double
                ' Only letter-B invoices get a computed IVACONTENIDO; letter-B notes get 0, other
                ' letters get no IVACONTENIDO at all.
                If ComprobanteVenta = "Factura" And txtLETRA.Text = "B" Then
                    dIVA = 0
                    CALCULAR_IVAS_COMPROBANTE()
                    dIVA = TotalIvaComprobanteElectronico
                    oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&IVACONTENIDO=" & (FORMATO_IMPORTE(dIVA))
                ElseIf (ComprobanteVenta = "Nota de Crédito" Or ComprobanteVenta = "Nota de Débito") And txtLETRA.Text = "B" Then
                    oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&IVACONTENIDO=0"
                End If

                ' The barcode is saved into CP before being rendered; if the update fails, no
                ' report is shown.
                If EJECUTAR_SQL("update [CP] set COD_BARRAS='" & COD_BARRAS_FE & "' WHERE ID_CP=" & IdNexoItemLocal) = False Then
                    XtraMessageBox.Show("No se pudo guardar el código de barras del comprobante.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' "&" is stripped from Code25I's output because "&" separates parameters in this
                ' string.
                oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&BARRAS=" & Replace(Code25I(COD_BARRAS_FE, 0), "&", "")

                ' CBU is added only when an FCE issuer uses an FEC template.
                If EsEmisorFCE = True Then
                    If oRPT.RPT_Name.StartsWith(PathRPT & "FEC") = True Then
                        oRPT.RPT_Parametros = oRPT.RPT_Parametros & "&CBU=" & PARAMETRO_SISTEMA("FCE_CBU")
                    End If
                End If

                oRPT.RPT_Comprobante = Me.txtTC.Text

                ' For email the report runs through Show and is disposed before the email dialog
                ' opens, which receives the voucher via g_REFERENCIA; other outputs run modally.
                If SalidaDatos = "EMAIL" Then
                    oRPT.Show()
                    oRPT.Dispose()
                    g_REFERENCIA = Referencia
                    EnviarEmailComprobante.ShowDialog()
                    EnviarEmailComprobante.Dispose()
                Else
                    oRPT.ShowDialog()
                    oRPT.Dispose()
                End If
                oRPT = Nothing
        End Select
    End Sub

    Private Sub GridLookUpEditLP_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditLP.EditValueChanged

        ' "0" and Nothing both mean no list; the discount is refreshed only on new vouchers, so
        ' editing keeps the existing one.
        If Me.GridLookUpEditLP.EditValue = "0" Or IsNothing(Me.GridLookUpEditLP.EditValue) Then Exit Sub
        If Me.mbAddNewFlag = True Then
            DescuentoLista = CDbl(DEVOLUCION_PRIMARIA("LISTA PRECIOS", "ID_LP", "DESCUENTO", Me.GridLookUpEditLP.EditValue, False))
        End If

    End Sub

    ''' <summary>
    ''' Entering the code cell starts an empty scan buffer.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditCODIGOS_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.Enter
        CodBarras = ""
    End Sub

    ''' <summary>
    ''' When CODBARRAS is "S", top-row digit keys (codes 48 to 57) are appended and Enter checks the
    ''' buffer against ARTICULOS.CODIGO; keys 7, 7, 9 then Enter look up "779".
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditCODIGOS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.KeyDown
        If PARAMETRO_SISTEMA("CODBARRAS") <> "S" Then Exit Sub

        If e.KeyCode >= 48 And e.KeyCode <= 57 Then
            CodBarras = CodBarras & Chr(e.KeyCode)
        End If

        If e.KeyCode = Keys.Enter Then
            If CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & CodBarras & "'") < 1 Then
                ' No article has that code, so AbmArticulos opens in simple-add mode with these
                ' presets; an empty ValorNuevoSimple afterwards means nothing was created.
                AgregaItem = True
                IdNexoItem = 0
                ValorNuevoSimple = "+#2"
                ModoAddSimple = True
                AbmArticulos.ShowDialog()
                AbmArticulos.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple = "" Then Exit Sub
                PantallaPrincipal.Cursor = Cursors.WaitCursor
                ' Both article tables are rebuilt so the new code can be found, then its value
                ' goes into the grid's active editor.
                CreateDataTableARTICULOS(True)
                CreateDataTableCOD_ARTICULOS(True)
                PantallaPrincipal.Cursor = Cursors.Default

                If Not ValorNuevoSimple Is Nothing Then
                    If Not Me.GridViewITEMS.ActiveEditor Is Nothing Then
                        Me.GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                    End If
                End If
                ' Cleared so the next scan starts without a leftover value.
                ValorNuevoSimple = ""
            End If
        End If
    End Sub


End Class
