''' <summary>
''' Sales panel whose buttons mostly forward to handlers or procedures on PantallaPrincipal with no
''' sender or event args, or open a dialog form and dispose it once it closes. Invoice, credit note
''' and debit note buttons first refuse to continue while unapproved CP rows exist. Otherwise they
''' set the shared globals TipoMovimiento and g_IDENTIDAD and go through GENERAR_COMPROBANTE_VENTAS,
''' which checks a permission and opens ComprobantesItem. After that dialog, the reference left in
''' mControlFactura is checked against the CP and CTACTE tables. On load, the three issuing buttons
''' are enabled according to mbPiracy.
''' </summary>
Public Class PanelVentas
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        PantallaPrincipal.BarButtonItem40_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub btnPresupuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPresupuestos.Click
        PantallaPrincipal.btnConsultaComprobantes_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        PantallaPrincipal.btnRecibosVentas_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        PantallaPrincipal.BarButtonItem39_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        PantallaPrincipal.btnCompVentas_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        PantallaPrincipal.btnAvisoDebito_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        PantallaPrincipal.btnAvisoCredito_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub btnTurnosHoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTurnosHoy.Click
        PantallaPrincipal.btnIVAVENTAS_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The form is shown modally through its default instance and disposed afterwards, so the
        ' next click builds a fresh form instead of reusing the closed one.
        RPT_ComprasVentasRG3685.ShowDialog()
        RPT_ComprasVentasRG3685.Dispose()
    End Sub
    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        PantallaPrincipal.btnComposicionSaldosClientes_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        PantallaPrincipal.PERCEPCIONES_POR_VENTAS()
    End Sub
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        PantallaPrincipal.RETENCIONES_SUFRIDAS()
    End Sub
#Region "VENTAS"
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        ' This gate only counts rows whose ERROR_FE is non-null and not 'Aprobado', because under
        ' SQL comparison rules a NULL ERROR_FE does not satisfy <> and is ignored. Any nonzero
        ' result sends the user to SolicitarCAE and ends the click without issuing a document.
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
            'hay pendientes
            XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de AFIP, solicite el CAE de dichos comprobantes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SolicitarCAE.ShowDialog() : SolicitarCAE.Dispose()
            Exit Sub
        End If

        ' TipoMovimiento picks the kind of document; the same routine serves all three issuing
        ' buttons, which differ only in this string.
        TipoMovimiento = "Factura" : g_IDENTIDAD = "?"
        GENERAR_COMPROBANTE_VENTAS()
    End Sub
    Private Sub GENERAR_COMPROBANTE_VENTAS()
        ' Without the VE_ADD_FAC permission nothing is opened, and the only effect is the message.
        If USR_SQL.AUTORIZAR_PERMISO("VE_ADD_FAC") Then
            ' These flags are shared state, assigned before ComprobantesItem opens so they are in
            ' place when that dialog runs.
            ModoAddSimple = True
            EsProveedor = False
            mbFacManual = False
            mbViaOT = False
            ComprobantesItem.ShowDialog() : ComprobantesItem.Dispose()
            ' A value beginning with "-" skips both consistency checks. Any other value is treated
            ' as the reference of the document just saved.
            If mControlFactura.StartsWith("-") = False Then
                'ok
                If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & mControlFactura.Replace("'", "''") & "'") <> 1 Then
                    XtraMessageBox.Show("Se encontró inconsistencia CP > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                ' The same exactly-one rule is applied to CTACTE through REF_CTACTE, independently
                ' of the CP result, so both messages can appear.
                If USR_SQL.CANTIDAD_REGISTROS("Select REF_CTACTE from [CTACTE] where REF_CTACTE='" & mControlFactura.Replace("'", "''") & "'") <> 1 Then
                    XtraMessageBox.Show("Se encontró inconsistencia CTACTE > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
            'hay pendientes
            XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de AFIP, solicite el CAE de dichos comprobantes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SolicitarCAE.ShowDialog() : SolicitarCAE.Dispose()
            Exit Sub
        End If

        TipoMovimiento = "Nota de Crédito" : g_IDENTIDAD = "?"
        GENERAR_COMPROBANTE_VENTAS()
    End Sub
    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
            'hay pendientes
            XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de AFIP, solicite el CAE de dichos comprobantes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SolicitarCAE.ShowDialog() : SolicitarCAE.Dispose()
            Exit Sub
        End If

        TipoMovimiento = "Nota de Débito" : g_IDENTIDAD = "?"
        GENERAR_COMPROBANTE_VENTAS()
    End Sub
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        ' When FAC_MODO is "S" the click does nothing. Any other value, including an empty one,
        ' opens SolicitarCAE.
        If PARAMETRO_SISTEMA("FAC_MODO") = "S" Then
        Else
            SolicitarCAE.ShowDialog() : SolicitarCAE.Dispose()
        End If
    End Sub
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        ' Same FAC_MODO rule as the previous button, but it opens ConsultarCAE.
        If PARAMETRO_SISTEMA("FAC_MODO") = "S" Then
        Else
            ConsultarCAE.ShowDialog() : ConsultarCAE.Dispose()
        End If
    End Sub
#End Region
#Region "GESTIONES"
    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        TituloVentana = "Seguimientos - Todos"
        ' The grid query keeps only rows with CONCRETADO_B = 0 and SUSPENDIDO_B <> 1. Rows with a
        ' NULL SUSPENDIDO_B fail that comparison and are left out as well.
        VistaSQL = "SELECT * FROM [VISTA SEGUIMIENTOS] WHERE CONCRETADO_B = 0 AND SUSPENDIDO_B <> 1 ORDER BY ID_SEG"
        ' These globals must be assigned before ACTUALIZAR_GRILLA_PANEL is called, since the table
        ' name is passed to it.
        ModoAddSimple = False : FiltrosGrilla = True : NombreTablaGrillaPanel = "Seguimientos"
        PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub
#End Region

    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        ' EsProveedor is cleared first so the account-statement report runs for the customer side.
        EsProveedor = False : PantallaPrincipal.RPT_CTACTES_PERIODO()
    End Sub
    Private Sub btnConsultaCmpAFIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaCmpAFIP.Click
        ConstatarAFIP.ShowDialog()
        ConstatarAFIP.Dispose()
    End Sub

    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        RPT_LibroIvaDigitalRG4597.ShowDialog() : RPT_LibroIvaDigitalRG4597.Dispose()
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if something wires it up explicitly.
    ''' </summary>
    Private Sub SimpleButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mSUCURSAL As String
        RPT_FiltroGanancias.ShowDialog()
        ' The report runs only when the filter text differs from the literal "txtFiltro". The
        ' filter form is still alive at this point, so its text boxes can be read.
        If RPT_FiltroGanancias.txtFiltro.Text <> "txtFiltro" Then
            Dim Incluir As String = RPT_FiltroGanancias.txtSubtitulo.Text
            ' The USUARIOS lookup for the active user supplies the ID_USUARIO value used to clear
            ' that user's rows in [RPT CTACTE] before the report is built.
            mSUCURSAL = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
            If USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & mSUCURSAL) = False Then Stop
            With Reportes
                .RPT_Name = PathRPT & "Ganancias.rpt"
                .RPT_FiltroSQL = RPT_FiltroGanancias.txtFiltro.Text
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1
                ' Report parameters travel as one string of key=value pairs joined by "&", with
                ' the subtitle taken from the filter form's txtSubtitulo.
                .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=RetencionesRecibidas&SUBTITULO=" & Incluir & "&DETALLADO=V&ESPROVEEDOR=V&SALDO_INICIAL=0"
                .ShowDialog()
            End With
        End If
        ' Both balance globals are reset to 0 whether or not the report ran.
        mdSaldoAnterior = 0 : mdSaldoActual = 0
        ' Disposal happens only after both text boxes have been read; disposing earlier would lose
        ' the filter and subtitle values.
        RPT_FiltroGanancias.Dispose()
    End Sub

    Private Sub PanelVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mbPiracy flag is read only after LLAMAR_CLOUDCONNECT returns. Only the three
        ' document-issuing buttons depend on it, and every other button stays enabled.
        LLAMAR_CLOUDCONNECT()
        SimpleButton13.Enabled = (mbPiracy = False)
        SimpleButton14.Enabled = (mbPiracy = False)
        SimpleButton15.Enabled = (mbPiracy = False)
    End Sub
End Class
