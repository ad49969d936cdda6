' Serves as a purchases panel whose buttons either forward to handlers and routines on
' PantallaPrincipal or open modal dialogs for adding a supplier or entering a purchase voucher.
' The dialogs take no arguments; instead each handler sets shared globals (ModoAddSimple,
' EsProveedor, IdTipoIngreso, mbConcepto, TipoMovimiento, mbViaOT) before calling ShowDialog.
' Voucher entry goes through a permission check and an IVA-period check before the dialog opens.
#Region "Imports"
Imports DevExpress.XtraEditors
#End Region


Public Class PanelCompras

#Region "Botonera"



#Region "Acciones"

    ''' <summary>
    ''' This handler and the ones after it forward to PantallaPrincipal handlers with Nothing as
    ''' sender and arguments, so those handlers must not rely on either. Button names do not match
    ''' their targets: btnTurnosHoy runs btnLibroIvaCompras_ItemClick.
    ''' </summary>
    Private Sub btnTurnosHoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTurnosHoy.Click
        PantallaPrincipal.btnLibroIvaCompras_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub btnPresupuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPresupuestos.Click
        PantallaPrincipal.BarButtonItem35_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        PantallaPrincipal.BarButtonItem20_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        PantallaPrincipal.btnCobroProveedores_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        PantallaPrincipal.btnCompCompras_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        PantallaPrincipal.btnAvisoDebitoCompras_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        PantallaPrincipal.btnAvisoCreditoCompras_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' This calls a public routine directly, not an item-click handler, so there are no event
        ' arguments to pass.
        PantallaPrincipal.RETENCIONES_IB_EMITIDAS()
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        PantallaPrincipal.PERCEPCIONES_POR_COMPRAS()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' A False from the permission lookup stops the handler after the warning, so none of the
        ' globals below are touched.
        If USR_SQL.AUTORIZAR_PERMISO("CP_ADD_PROV") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' AbmEntidades reads these globals when it opens, so they must be set before ShowDialog.
        ' ModoAddSimple is restored to False once the dialog closes, so later openers see the
        ' normal mode.
        ModoAddSimple = True
        EsProveedor = True
        IdTipoIngreso = "Servicios"
        mbConcepto = True
        AbmEntidades.ShowDialog()
        ' Disposing the default form instance after the modal call means the next access creates a
        ' fresh form, so no field values are left over from this use.
        AbmEntidades.Dispose()
        ModoAddSimple = False
    End Sub

    ''' <summary>
    ''' Same flow as SimpleButton1 except for IdTipoIngreso ("Articulos" instead of "Servicios") and
    ''' mbConcepto False instead of True.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If USR_SQL.AUTORIZAR_PERMISO("CP_ADD_PROV") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ModoAddSimple = True
        EsProveedor = True
        IdTipoIngreso = "Articulos"
        mbConcepto = False
        AbmEntidades.ShowDialog()
        AbmEntidades.Dispose()
        ModoAddSimple = False
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        TipoMovimiento = "Factura"
        LLAMAR_COMPROBANTE_SERVICIOS_NUEVO()
    End Sub
    ''' <summary>
    ''' Opens ComprobantesItem for the TipoMovimiento chosen by the caller, after the voucher-add
    ''' permission check and the IVA-period checks.
    ''' </summary>
    Private Sub LLAMAR_COMPROBANTE_ARTICULOS_NUEVO()
        If USR_SQL.AUTORIZAR_PERMISO("CP_ADD_COMPR") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim f As KRN_FuncionesGenerales.FuncionesGenerales
        f = New KRN_FuncionesGenerales.FuncionesGenerales

        ' When the last IVA period is not open, this returns without opening the voucher dialog
        ' and without showing a message here.
        If USR_SQL.ULTIMO_PERIODO_IVA_ABIERTO = False Then
            Exit Sub
        End If

        ' From day msCierreIva of the month on, the previous month's IVA period is checked.
        ' DateAdd moves back one month and rolls the year when needed: month 1 of year Y becomes
        ' month 12 of year Y-1, so PERIODO_IVA_CERRADO gets (12, Y-1).
        If f.DEVOLVER_FECHA_SERVER(False).Day >= msCierreIva Then
            Dim feAnterior As Date = DateAdd(DateInterval.Month, -1, f.DEVOLVER_FECHA_SERVER(False))

            If USR_SQL.PERIODO_IVA_CERRADO(feAnterior.Month, feAnterior.Year) = False Then
                Dim AL As DialogResult
                AL = XtraMessageBox.Show("El período de Iva Anterior al mes en curso se encuentra abierto aún, desea cerrarlo en este momento ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                ' Answering No, or closing CierrePeriodoIva without closing the period, does not
                ' block the voucher; execution still reaches the dialog below.
                If AL = Windows.Forms.DialogResult.Yes Then
                    CierrePeriodoIva.ShowDialog()
                    CierrePeriodoIva.Dispose()
                End If
            End If
        End If

        ModoAddSimple = True
        EsProveedor = True
        ' mbViaOT is cleared so ComprobantesItem opens as a direct purchase entry. The services
        ' path below does not set it.
        mbViaOT = False
        f = Nothing
        ComprobantesItem.ShowDialog()
        ComprobantesItem.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same permission and IVA-period gates as the articles path, but opens
    ''' ComprobantesConcepto.
    ''' </summary>
    Private Sub LLAMAR_COMPROBANTE_SERVICIOS_NUEVO()
        If USR_SQL.AUTORIZAR_PERMISO("CP_ADD_COMPR") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim f As KRN_FuncionesGenerales.FuncionesGenerales
        f = New KRN_FuncionesGenerales.FuncionesGenerales

        If USR_SQL.ULTIMO_PERIODO_IVA_ABIERTO = False Then
            Exit Sub
        End If

        If f.DEVOLVER_FECHA_SERVER(False).Day >= msCierreIva Then
            Dim feAnterior As Date = DateAdd(DateInterval.Month, -1, f.DEVOLVER_FECHA_SERVER(False))

            If USR_SQL.PERIODO_IVA_CERRADO(feAnterior.Month, feAnterior.Year) = False Then
                Dim AL As DialogResult
                AL = XtraMessageBox.Show("El período de Iva Anterior al mes en curso se encuentra abierto aún, desea cerrarlo en este momento ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If AL = Windows.Forms.DialogResult.Yes Then
                    CierrePeriodoIva.ShowDialog()
                    CierrePeriodoIva.Dispose()
                End If
            End If

        End If
        f = Nothing
        ModoAddSimple = True
        EsProveedor = True
        ComprobantesConcepto.ShowDialog()
        ComprobantesConcepto.Dispose()
    End Sub

    ''' <summary>
    ''' SimpleButton10 to SimpleButton12 send Factura, Nota de Crédito and Nota de Débito to the
    ''' services dialog. SimpleButton13 to SimpleButton15 send the same three to the articles
    ''' dialog.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        TipoMovimiento = "Nota de Crédito"
        LLAMAR_COMPROBANTE_SERVICIOS_NUEVO()
    End Sub

    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        TipoMovimiento = "Nota de Débito"
        LLAMAR_COMPROBANTE_SERVICIOS_NUEVO()
    End Sub

    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        TipoMovimiento = "Factura"
        LLAMAR_COMPROBANTE_ARTICULOS_NUEVO()
    End Sub

    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        TipoMovimiento = "Nota de Crédito"
        LLAMAR_COMPROBANTE_ARTICULOS_NUEVO()
    End Sub

    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        TipoMovimiento = "Nota de Débito"
        LLAMAR_COMPROBANTE_ARTICULOS_NUEVO()
    End Sub

    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        PantallaPrincipal.btnComposicionSaldos_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        ' EsProveedor is set before the report runs, so RPT_CTACTES_PERIODO, which reads the
        ' global, reports on suppliers.
        EsProveedor = True
        PantallaPrincipal.RPT_CTACTES_PERIODO()
    End Sub

#End Region

#End Region

End Class
