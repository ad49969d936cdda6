' Fills the point-of-sale (talonario) number on the voucher entry form, reacts when the user picks
' a different customer or supplier, and checks whether a customer voucher reference already
' exists. When an entity is chosen on a new voucher, the EditValueChanged handler validates its
' tax data, resets or keeps the items, sets the payment imputation and switches TipoMovimiento
' between its plain and "FCE " forms. It then reloads voucher types and letters, and for customers
' calls CARGAR_TALONARIO, which reads the text of txtTC and txtLETRA. CARGAR_TALONARIO picks its
' number source from the form-wide flags mbFacManual, EnNegro, mbFiscal and EsProveedor.
' COMPROBANTE_DUPLICADO_CLIENTE joins type code, letter, talonario and number into one reference
' and counts matching CTACTE rows.
Imports System.Math
Imports System.Management
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Text
Imports FEAFIPLib
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Net.Security
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets txtNroTalonario by passing a number to MASCARA_CEROS with width 4. The number comes
    ''' from config.ini under electronic invoicing, from a system parameter for manual vouchers,
    ''' from PuntoVenta in fiscal mode, or from a CONTROL_CLAVE key per voucher type and letter.
    ''' Branches that assign nothing leave the field's previous text in place.
    ''' </summary>
    Private Sub CARGAR_TALONARIO()


        If KRN_FacturacionElectronica.FacturacionElectronica Then


            ' Declared As Object, so GetString is resolved late-bound at run time.
            Dim ArchivoIni As Object

            ArchivoIni = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

            ' For a manual voucher the number comes from the IngresoComprobanteManual form.
            ' FEManual is True only when that number equals the configured point of sale for the
            ' type. For example, entering 5 with PUNTOVENTA=5 gives True, and entering 6 gives
            ' False.
            If mbFacManual Then

                txtNroTalonario.Text = MASCARA_CEROS(IngresoComprobanteManual.txtNroTalonario.Text, 4)

                If CType(txtTC, DevExpress.XtraEditors.TextEdit).Text.StartsWith("FCE") Then

                    ' Both sides go through CInt, so the padded text "0005" still matches a
                    ' configured "5". A non-numeric ini value or field text throws
                    ' InvalidCastException.
                    If CInt(ArchivoIni.GetString("FE", "PUNTOVENTAFCE", "0")) = CInt(txtNroTalonario.Text) Then

                        FEManual = True

                    Else

                        FEManual = False

                    End If

                Else

                    If CInt(ArchivoIni.GetString("FE", "PUNTOVENTA", "0")) = CInt(txtNroTalonario.Text) Then

                        FEManual = True

                    Else

                        FEManual = False

                    End If

                End If

            Else

                ' Suppliers get no value here; the talonario is only filled from the ini file for
                ' customers.
                If EsProveedor = False Then

                    ' Vouchers whose type text starts with "FCE" read PUNTOVENTAFCE; all other
                    ' types read PUNTOVENTA. Either key defaults to "0" when absent.
                    If CType(txtTC, DevExpress.XtraEditors.TextEdit).Text.StartsWith("FCE") Then

                        txtNroTalonario.Text = MASCARA_CEROS(CInt(ArchivoIni.GetString("FE", "PUNTOVENTAFCE", "0")), 4)

                    Else

                        txtNroTalonario.Text = MASCARA_CEROS(CInt(ArchivoIni.GetString("FE", "PUNTOVENTA", "0")), 4)

                    End If

                End If

            End If

            ArchivoIni = Nothing

        Else

            ' Fiscal mode applies only while EnNegro is False. Manual vouchers read the parameter
            ' named "TAL_MAN_" plus the letter, e.g. letter B reads TAL_MAN_B. All other vouchers
            ' use the fixed PuntoVenta.
            If mbFiscal And Not EnNegro Then

                If mbFacManual Then

                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                Else

                    txtNroTalonario.Text = MASCARA_CEROS(PuntoVenta, 4)

                End If

            Else

                ' The key is chosen by ComprobanteVenta and letter. Manual vouchers always use
                ' TAL_MAN_<letter>, and the others use TAL_ plus a type code plus the letter, e.g.
                ' "Nota de Débito" with letter A reads TAL_NDA. With EnNegro set, non-manual
                ' vouchers get nothing assigned. Letters other than A or B, and unlisted types,
                ' also leave the field unchanged.
                Select Case ComprobanteVenta

                    Case "Factura"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If Not EnNegro Then

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_FCA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If Not EnNegro Then

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_FCB", "N")), 4)

                                    End If

                                End If

                        End Select

                    Case "FCE Factura"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If Not EnNegro Then

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_FCEA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If Not EnNegro Then

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_FCEB", "N")), 4)

                                    End If

                                End If

                        End Select

                    Case "Nota de Crédito"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    ' The empty Then branch has the same effect as the Not EnNegro
                                    ' tests used for the invoice cases above.
                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NCA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NCB", "N")), 4)

                                    End If

                                End If

                        End Select

                    Case "FCE Nota de Crédito"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NCEA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NCEB", "N")), 4)

                                    End If

                                End If

                        End Select

                    Case "Nota de Débito"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NDA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NDB", "N")), 4)

                                    End If

                                End If

                        End Select

                    Case "FCE Nota de Débito"

                        Select Case CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text

                            Case "A"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NDEA", "N")), 4)


                                    End If

                                End If

                            Case "B"

                                If mbFacManual Then

                                    txtNroTalonario.Text = MASCARA_CEROS(PARAMETRO_SISTEMA("TAL_MAN_" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text), 4)

                                Else

                                    If EnNegro Then

                                    Else

                                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_NDEB", "N")), 4)

                                    End If

                                End If

                        End Select

                End Select

            End If

        End If


    End Sub

    ''' <summary>
    ''' Runs the validation and reset block only while mbAddNewFlag is set. Every path then reloads
    ''' types, letters, talonario, headers, the entity detail and credit data, except when one of
    ''' the early Exit Sub statements ends the handler before that reload.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged

        Try

            If mbAddNewFlag Then

                ' The FE label is greyed on every entity change of a new voucher, before any check
                ' can exit.
                lblFE.ForeColor = Color.Gray

                ' An empty selection returns immediately and leaves items, type and talonario as
                ' they were.
                If CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "" Then
                    Exit Sub
                End If

                ' Placeholder entries are "N/A (00-00000000-0)" and any text starting with "[",
                ' such as "[Elija un Item]". They clear the items and, for customers, re-enable
                ' the price-list selector.
                If CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "N/A (00-00000000-0)" Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text.StartsWith("[") Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "" Then
                    BORRAR_ITEMS()
                    If EsProveedor = False Then
                        GridLookUpEditLP.Enabled = True
                    End If
                End If

                ' Placeholders map to entity number "0". A real entity's number is looked up by
                ' the numeric ID held in EditValue, which is concatenated into the SQL.
                If CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "N/A (00-00000000-0)" Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text.StartsWith("[") Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "" Then
                    NroEntidad = "0"
                Else
                    NroEntidad = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "NRO_ENTIDAD")
                End If


                If EsProveedor = True Then

                    ' For suppliers the handler stops here when COMPROBANTE_DUPLICADO returns
                    ' True, so no reload follows.
                    If COMPROBANTE_DUPLICADO() = True Then
                        Exit Sub
                    End If

                    ' A supplier whose CUIT is the all-zero pattern is rejected with a warning,
                    ' and no reload follows.
                    If DEVOLUCION_PRIMARIA("ENTIDADES", "NRO_ENTIDAD", "CUIT", NroEntidad, True) = "00-00000000-0" Then
                        XtraMessageBox.Show("La entidad no posee un número de CUIT/CUIL correcto, asignele un número de CUIT e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                Else

                    ' A customer with the all-zero CUIT is accepted only as "Consumidor Final".
                    ' Otherwise type, letter, numbers, detail label and items are cleared and the
                    ' handler stops without a message.
                    If DEVOLUCION_PRIMARIA("ENTIDADES", "NRO_ENTIDAD", "CUIT", NroEntidad, True) = "00-00000000-0" And Not DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "NRO_ENTIDAD", "COND_IVA", NroEntidad, True) = "Consumidor Final" Then

                        CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text = ""
                        CType(txtTC, DevExpress.XtraEditors.TextEdit).Text = ""
                        txtNroTalonario.Text = ""
                        txtNroComprobante.Text = ""
                        lblDetalleEntidad.Text = "..."

                        tblItems.Clear()
                        Exit Sub

                    End If

                    ' Customers take their default price list from the entity's ID_LP.
                    GridLookUpEditLP.EditValue = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ID_LP FROM [ENTIDADES] WHERE ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "ID_LP")

                End If

                ' Both roles stop with a warning when the VAT condition is "N/A". This runs after
                ' the placeholder clear above, so items may already be gone.
                If DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD,COND_IVA from [VISTA ENTIDADES] where NRO_ENTIDAD='" & Replace(NroEntidad, "'", "''") & "'", "COND_IVA") = "N/A" Then

                    XtraMessageBox.Show("La entidad no tiene indicada la responsabilidad ante el I.V.A., asigne una responsabilidad e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub

                End If

                ' When mbViaOT is set, the items already on the form are kept; otherwise they are
                ' cleared.
                If Not mbViaOT Then

                    BORRAR_ITEMS()

                End If

                ' ActualizarImportes is set to True before ACTUALIZAR_IMPORTES is called.
                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()

                Dim PAGOCONTADOB As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,PAGO_CONTADO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "PAGO_CONTADO_B")

                ' The flag is compared as text against "True" or "Verdadero", so both English and
                ' Spanish boolean renderings count. Any other value, including empty, selects
                ' index 1.
                If PAGOCONTADOB = "True" Or PAGOCONTADOB = "Verdadero" Then
                    RadioGroupFormaImputacion.SelectedIndex = 0
                Else
                    RadioGroupFormaImputacion.SelectedIndex = 1
                End If

                Dim ReceptorFCE As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,RECEPTOR_FCE_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "RECEPTOR_FCE_B")

                With txtTC

                    ' For an FCE receiver, the three base types gain the "FCE " prefix, e.g.
                    ' "Factura" becomes "FCE Factura". Values already prefixed are not in the Case
                    ' list, so they are never prefixed twice.
                    If ReceptorFCE = "True" Or ReceptorFCE = "Verdadero" Then

                        USR_VariablesGlobalesProyecto.EsEmisorFCE = True

                        Select Case TipoMovimiento

                            Case "Factura", "Nota de Crédito", "Nota de Débito"

                                TipoMovimiento = "FCE " & TipoMovimiento

                        End Select

                        lblReceptor.Visible = True

                    Else

                        ' For a non-receiver, the three FCE types lose the prefix. TipoMovimiento
                        ' is set before the reload calls that follow.
                        USR_VariablesGlobalesProyecto.EsEmisorFCE = False

                        lblReceptor.Visible = False

                        Select Case TipoMovimiento
                            Case "FCE Factura"
                                TipoMovimiento = "Factura"
                            Case "FCE Nota de Crédito"
                                TipoMovimiento = "Nota de Crédito"
                            Case "FCE Nota de Débito"
                                TipoMovimiento = "Nota de Débito"

                        End Select

                    End If

                End With

            End If

            ' Types and letters are reloaded first because CARGAR_TALONARIO reads the text of
            ' txtTC and txtLETRA.
            CARGAR_TIPOS_COMPROBANTES()

            CARGAR_LETRAS()

            If EsProveedor = True Then


            Else

                ' Only customers get an automatic talonario here; the supplier branch is empty.
                CARGAR_TALONARIO()

            End If

            ACTUALIZA_HEADER_COLUMNAS()

            lblDetalleEntidad.Text = DEVOLUCION_DETALLE_ENTIDAD(CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text, mbAddNewFlag, CInt(GridLookUpEditEntidades.EditValue))

            CONTROL_CAI()

            If EsProveedor = False Then

                lblEntidad.Text = "Cliente"

                ' Placeholder entities get zero limit and balance. Real ones read LIMITE_CREDITO
                ' through CDbl, which throws on a null or non-numeric value and lands in the Catch
                ' below.
                If CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "N/A (00-00000000-0)" Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text.StartsWith("[") Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "" Then

                    LimiteCredito = 0
                    SaldoActual = 0

                Else

                    LimiteCredito = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,LIMITE_CREDITO from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "LIMITE_CREDITO"))
                    SaldoActual = DEVOLVER_SALDO_ACTUAL(GridLookUpEditEntidades.EditValue, "")

                End If

            Else

                lblEntidad.Text = "Proveedor"

            End If

        Catch ex As Exception

            ' Any exception is shown and swallowed, so the form keeps whatever partial state the
            ' handler had reached.
            XtraMessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when CTACTE already holds a row whose REFERENCIA equals
    ''' code-letter-talonario-number. For example, "Factura" with letter A, talonario 0003 and
    ''' number 00001234 builds "FCC-A-0003-00001234".
    ''' </summary>
    Private Function COMPROBANTE_DUPLICADO_CLIENTE() As Boolean

        ' Returns False without querying when the number is empty, type or entity is null, or the
        ' entity is the "[Elija un Item]" placeholder.
        If txtNroComprobante.Text = "" Or IsDBNull(txtTC.EditValue) Or IsDBNull(GridLookUpEditEntidades.EditValue) Or CType(GridLookUpEditEntidades, DevExpress.XtraEditors.TextEdit).Text = "[Elija un Item]" Then
            Return False
        End If

        Dim TC As String
        Dim Referencia As String

        ' TC keeps "?" for plain types while EnNegro is set and for the three retention types, so
        ' those references start with "?-".
        TC = "?"

        Select Case CType(txtTC, DevExpress.XtraEditors.TextEdit).Text

            Case "FCE Factura"
                TC = "FCE"

            Case "FCE Nota de Débito"
                TC = "NDE"

            Case "FCE Nota de Crédito"
                TC = "NCE"

            Case "Factura"
                If EnNegro Then
                    Exit Select
                End If
                TC = "FCC"

            Case "Nota de Débito"
                If EnNegro Then
                    Exit Select
                End If
                TC = "NDC"

            Case "Nota de Crédito"
                If EnNegro Then
                    Exit Select
                End If
                TC = "NCC"

            Case "Retención Ganancias"

            Case "Retención Ingresos Brutos"

            Case "Retención SUSS"

            Case Else
                ' Any unlisted type reaches Stop, which suspends execution when a debugger is
                ' attached.
                Stop

        End Select

        Referencia = TC & "-" & CType(txtLETRA, DevExpress.XtraEditors.TextEdit).Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

        ' Single quotes are doubled for the SQL literal, and any count above zero counts as a
        ' duplicate.
        If CANTIDAD_REGISTROS("Select REFERENCIA from [CTACTE] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'") > 0 Then
            Return True
        End If

        Return False
    End Function

End Class
