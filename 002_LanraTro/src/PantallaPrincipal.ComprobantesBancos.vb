Imports KRN_FuncionesGenerales.FuncionesGenerales
Imports System.Data.SqlClient

Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub btnIVAVENTAS_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIVAVENTAS.ItemClick
        If AUTORIZAR_PERMISO("VE_IVA_VENTAS") Then
            ' DoEvents lets pending window messages, such as repainting after the menu closes, run
            ' before the modal filter form opens.
            System.Windows.Forms.Application.DoEvents()
            ' EsProveedor is shared state, and False selects the customer side for whatever the
            ' filter form reads next.
            EsProveedor = False
            RPT_FiltroIva.ShowDialog()
            ' mbCancelar is read right after the filter closes; when True nothing is printed and
            ' the filter form is disposed, so the next click opens a fresh one.
            If mbCancelar Then
                RPT_FiltroIva.Dispose()
                Exit Sub
            End If

            ' The wait cursor is set only after the filter is accepted, so it is not shown while
            ' the user fills in the filter.
            Me.Cursor = Cursors.WaitCursor

            Dim lsSubtitulo As String

            With Reportes
                .RPT_Name = PathRPT & "IvaVentas.rpt"
                ' Subtitle and filter are read here while the filter form is still alive; it is
                ' disposed only after the report closes.
                lsSubtitulo = RPT_FiltroIva.txtSubtitulo.Text
                .RPT_FiltroSQL = RPT_FiltroIva.txtFiltro.Text
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1

                ' S(13), S(14) and S(15) are the sums of every third element starting at 1, 2 and
                ' 3. For example, S(1)=100, S(4)=50, S(7)=0 and S(10)=25 give S(13)=175. They must
                ' be computed before the parameter string below, which sends all fifteen values.
                S(13) = S(1) + S(4) + S(7) + S(10)

                S(14) = S(2) + S(5) + S(8) + S(11)
                S(15) = S(3) + S(6) + S(9) + S(12)

                ' Parameters are NAME=value pairs joined with "&", and each S value is
                ' concatenated with its default string conversion.
                .RPT_Parametros = "EMPRESA=" & msEmpresa _
                & "&TITULO_EMPRESA=" & msTituloEmpresa _
                & "&TITULO=Libro Iva Ventas" & "&SUBTITULO=" & lsSubtitulo _
                & "&S1=" & S(1) _
                & "&S2=" & S(2) _
                & "&S3=" & S(3) _
                & "&S4=" & S(4) _
                & "&S5=" & S(5) _
                & "&S6=" & S(6) _
                & "&S7=" & S(7) _
                & "&S8=" & S(8) _
                & "&S9=" & S(9) _
                & "&S10=" & S(10) _
                & "&S11=" & S(11) _
                & "&S12=" & S(12) _
                & "&S13=" & S(13) _
                & "&S14=" & S(14) _
                & "&S15=" & S(15)

                .ShowDialog()

                .Dispose()
            End With

            Me.Cursor = Cursors.Default

            RPT_FiltroIva.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub btnCargaComprobantesItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCargaComprobantesItem.ItemClick
        ' Both parameters are compared by exact text, so loading is blocked only when CONTADO is
        ' "N" and EMITOPFAC is "S" together; any other combination continues.
        If (PARAMETRO_SISTEMA("CONTADO") = "N" And PARAMETRO_SISTEMA("EMITOPFAC") = "S") Then
            'Si se emite Op factura, no podemos cargar en negro ni en digital, por MODELO_F
            DevExpress.XtraEditors.XtraMessageBox.Show("No se puede cargar comprobantes bajo condición parametro EMITOPFAC=S y CONTADO=N , debe cambiar dichos parámetros para poder continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If AUTORIZAR_PERMISO("CP_ADD_COMPR") Then
            ' When this check returns False the handler stops here, before any date logic or form
            ' is shown.
            If Not ULTIMO_PERIODO_IVA_ABIERTO() Then
                Exit Sub
            End If

            ' The month-end check runs only once the server day reaches msCierreIva. For example,
            ' with msCierreIva 10 and a server date of 15 January, ldHoy becomes 15 December of
            ' the previous year, and that month and year are tested.
            If FG.DEVOLVER_FECHA_SERVER(False).Day >= msCierreIva Then
                Dim ldHoy As Date = DateAdd(DateInterval.Month, -1, FG.DEVOLVER_FECHA_SERVER(False))
                If PERIODO_IVA_CERRADO(ldHoy.Month, ldHoy.Year) = False Then
                    ' Answering No, or closing without finishing, does not stop loading: execution
                    ' continues to the entity check below either way.
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El período de Iva Anterior al mes en curso se encuentra abierto aún, desea cerrarlo en este momento ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                        'se muestra la pantalla de cierre de período de Iva
                        CierrePeriodoIva.ShowDialog()
                        CierrePeriodoIva.Dispose()
                    End If
                End If
            End If

            ' The supplier type is checked only when the main grid is showing Entidades. When no
            ' row is focused loFila is Nothing and the check is skipped.
            If NombreTablaGrillaPanel = "Entidades" Then
                Dim loFila As System.Data.DataRow = GrillaPanel.GridView1.GetDataRow(GrillaPanel.GridView1.FocusedRowHandle)
                ' The TP column must read exactly "Articulos" for the selected supplier to be
                ' accepted.
                If loFila IsNot Nothing AndAlso Not loFila("TP").ToString = "Articulos" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El proveedor seleccionado no es de artículos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' These shared fields are set immediately before ComprobantesItem opens, so they are
            ' in place while that form runs.
            ModoAddSimple = True
            EsProveedor = True
            mbViaOT = False
            TipoMovimiento = "?" 'para distinguir que no tenemos el movimiento armado
            ComprobantesItem.ShowDialog()
            ComprobantesItem.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub btnOP_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOP.ItemClick
        ModoAddSimple = True
        EsProveedor = True
        ' This handler and the two compensation handlers below reset EnNegro and IdRegistroActual
        ' to the same values before opening their forms.
        EnNegro = False
        IdRegistroActual = -1
        OrdenDePago.ShowDialog()
        OrdenDePago.Dispose()
    End Sub


    Private Sub btnIngresarVenta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIngresarVenta.ItemClick
        If AUTORIZAR_PERMISO("VE_ADD_FAC") Then
            ModoAddSimple = True
            EsProveedor = False
            ' Of the two sales entry handlers, this one has no CONTADO/EMITRECFAC guard and no
            ' pending-CAE check.
            mbFacManual = False
            TipoMovimiento = "?"
            ComprobantesConcepto.ShowDialog()
            ComprobantesConcepto.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub btnIngresarVentaItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIngresarVentaItem.ItemClick
        ' This is the sales counterpart of the purchase guard: it blocks only when CONTADO is "N"
        ' and EMITRECFAC is "S".
        If (PARAMETRO_SISTEMA("CONTADO") = "N" And PARAMETRO_SISTEMA("EMITRECFAC") = "S") Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No se puede cargar comprobantes bajo condición parametro EMITRECFAC=S y CONTADO=N , debe cambiar dichos parámetros para poder continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If AUTORIZAR_PERMISO("VE_ADD_FAC") Then

            ' Counts CP rows that have an entity and whose ERROR_FE is not 'Aprobado'. Under SQL
            ' comparison rules, rows with ERROR_FE NULL are not counted.
            If CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de ARCA, solicite el CAE de dichos comprobantes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' When FAC_MODO is "S" the user only gets the warning. Otherwise SolicitarCAE
                ' opens, and in both cases the invoice form is not opened on this click.
                If PARAMETRO_SISTEMA("FAC_MODO") = "S" Then
                    Exit Sub
                End If

                SolicitarCAE.ShowDialog()
                SolicitarCAE.Dispose()
                Exit Sub
            End If

            ' CONTROL_CTACTE fails when any customer CTACTE reference of the listed types ends in
            ' an all-zero number, and it shows its own message.
            If CONTROL_CTACTE() = False Then
                Exit Sub
            End If

            ModoAddSimple = True
            EsProveedor = False
            mbFacManual = False
            mbViaOT = False
            TipoMovimiento = "?"
            ' g_IDENTIDAD and TipoMovimiento are both set to "?" before the form opens, as markers
            ' that nothing has been chosen yet.
            g_IDENTIDAD = "?"
            ComprobantesItem.ShowDialog()
            ComprobantesItem.Dispose()

            ' A value starting with "-" skips the consistency checks. Single quotes are doubled in
            ' the two queries below so the reference stays inside its SQL string literal.
            If mControlFactura.StartsWith("-") = False Then
                'cuando se guarda comprobante correctamente, queda en db ese mControlFactura o sea, REFERENCIA así: 0003-00002134
                'de esa manera buscamos que el registro exista tanto en CP como en CTACTE
                If CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & Replace(mControlFactura, "'", "''") & "'") <> 1 Then
                    ' Exactly one row is required in each table: zero rows and duplicates both
                    ' produce the warning, and the two checks run independently, so both messages
                    ' can appear.
                    DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró inconsistencia CP > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                If CANTIDAD_REGISTROS("Select REF_CTACTE from [CTACTE] where REF_CTACTE='" & Replace(mControlFactura, "'", "''") & "'") <> 1 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró inconsistencia CTACTE > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnListasPrecios_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListasPrecios.ItemClick
        ' Several of these handlers show a default form instance and dispose it after it closes,
        ' so the next click creates a new one.
        ListaDePrecios.ShowDialog()
        ListaDePrecios.Dispose()
    End Sub


    Private Sub btnLinkFtp_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLinkFtp.ItemClick
        ' The constant is used twice, lowercased for the folder segment and as written for the
        ' executable name.
        Const lsApp As String = "LanraTro"
        ABRIR_DIRECCION("http://www.software-updates.example/updates/lanratro/" & lsApp.ToLower() & "/" & lsApp & ".exe")

    End Sub

    Private Sub btnCerrPerIVA2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCerrPerIVA2.ItemClick
        'se muestra la pantalla de cierre de período de Iva
        CierrePeriodoIva.ShowDialog()
        ' Unlike btnCerrPerIVA1 below, this entry opens the IVA period closing screen without a
        ' permission check.
        CierrePeriodoIva.Dispose()
    End Sub


    Private Sub btnCerrPerIVA1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCerrPerIVA1.ItemClick
        If AUTORIZAR_PERMISO("AD_CERRRAR_IVA") Then
            'se muestra la pantalla de cierre de período de Iva
            CierrePeriodoIva.ShowDialog()
            CierrePeriodoIva.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub btnAjusArtLista_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAjusArtLista.ItemClick
        If AUTORIZAR_PERMISO("AJU_ART_PA") Then
            AjusteStockLista.ShowDialog()
            AjusteStockLista.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnInformesContables_ListItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles btnInformesContables.ListItemClick
        ' The clicked entry is identified by its caption text from Strings(e.Index), so renaming a
        ' list entry stops its Case from matching and it falls into Case Else, which does nothing.
        Dim lItem As DevExpress.XtraBars.BarListItem = TryCast(e.Item, DevExpress.XtraBars.BarListItem)
        Dim lsOpcion As String = lItem.Strings(e.Index)
        Dim lsSubtitulo As String

        Select Case lsOpcion

            Case "Retenciones Recibidas"

                RPT_FiltroRetenciones.ShowDialog()

                ' When the filter text is still the literal "txtFiltro", no report is built.
                If RPT_FiltroRetenciones.txtFiltro.Text = "txtFiltro" Then
                Else

                    lsSubtitulo = RPT_FiltroRetenciones.txtSubtitulo.Text

                    With Reportes
                        .RPT_Name = PathRPT & "RetEmit.rpt"
                        .RPT_FiltroSQL = RPT_FiltroRetenciones.txtFiltro.Text
                        .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                        .RPT_CopiasImpresion = 1
                        .RPT_Parametros = "EMPRESA=" & msEmpresa _
                        & "&TITULO_EMPRESA=" & msTituloEmpresa _
                        & "&TITULO=RetencionesRecibidas" & "&SUBTITULO=" & lsSubtitulo

                        .ShowDialog()
                        .Dispose()
                    End With

                End If
                ' The shared balances are reset after the filter closes, whether or not a report
                ' was printed.
                mdSaldoAnterior = 0
                mdSaldoActual = 0
                RPT_FiltroRetenciones.Dispose()

            Case "Saldos Vencidos"
                RPT_SALDOS_VENCIDOS()


            Case Else

        End Select


    End Sub


    Private Sub btnChequesTerceros_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnValoresTerceros.ItemClick
        ValoresDeTerceros.ShowDialog()
        ' This handler closes ValoresDeTerceros instead of calling Dispose as the neighbouring
        ' handlers do.
        ValoresDeTerceros.Close()
    End Sub


    Private Sub btnRemitos_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemitos.ItemClick
        ModoAddSimple = True
        EsProveedor = False
        Remitos.ShowDialog()
        Remitos.Dispose()
    End Sub


    Private Sub btnChequesPropios_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnChequesPropios.ItemClick
        ValoresPropios.ShowDialog()
        ValoresPropios.Dispose()
    End Sub


    Private Sub btnChequeras_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnChequeras.ItemClick
        Chequeras.ShowDialog()
        Chequeras.Dispose()
    End Sub


    Private Sub ReportesBancos_ListItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles ReportesBancos.ListItemClick
        Dim lItem As DevExpress.XtraBars.BarListItem = TryCast(e.Item, DevExpress.XtraBars.BarListItem)
        Dim lsOpcion As String = lItem.Strings(e.Index)
        Dim lsSubtitulo As String
        Dim lsUsuario As String

        Select Case lsOpcion

            Case "Movimientos Bancarios"
                ' The bank movements filter opens only when the own bank accounts view has at
                ' least one row.
                If CANTIDAD_REGISTROS("Select ID_BC from [VISTA BANCO-CUENTA-PROPIAS]") < 1 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe craer al menos un banco propio para realizar esta consulta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                RPT_FiltroBancos.ShowDialog()

                If RPT_FiltroBancos.txtFiltro.Text = "txtFiltro" Then
                Else
                    lsSubtitulo = RPT_FiltroBancos.txtSubtitulo.Text
                    lsUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

                    With Reportes
                        .RPT_Name = PathRPT & "CtaCteBancos.rpt"
                        .RPT_FiltroSQL = RPT_FiltroBancos.txtFiltro.Text
                        .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                        .RPT_CopiasImpresion = 1
                        .RPT_Parametros = "EMPRESA=" & msEmpresa _
                        & "&TITULO_EMPRESA=" & msTituloEmpresa _
                        & "&TITULO=Movimientos Bancarios" & "&SUBTITULO=" & lsSubtitulo _
                        & "&SALDO_INICIAL=" & mdSaldoAnterior.ToString("C2") _
                        & "&TOTAL_SALDO=" & mdSaldoActual.ToString("C2")

                        .ShowDialog()
                        .Dispose()
                    End With

                End If
                ' Balances are cleared after the report so a later report does not reuse them.
                mdSaldoAnterior = 0
                mdSaldoActual = 0
                RPT_FiltroBancos.Dispose()


            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Prints outstanding balances, either summarised or detailed, and keeps the menu tree on the
    ''' Saldos Vencidos node before the report opens and after it closes, and also on cancel.
    ''' </summary>
    Private Sub RPT_SALDOS_VENCIDOS()

        Dim lsSubtitulo As String
        Dim lsUsuario As String

        System.Windows.Forms.Application.DoEvents()
        RPT_SaldosVencidos.ShowDialog()
        If mbCancelar Then
            Call POSICIONAR_NODO("Saldos Vencidos")
            RPT_SaldosVencidos.Dispose()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Call POSICIONAR_NODO("Saldos Vencidos")

        With Reportes
            ' Index 0 of the detail option selects the summarised layout; any other index selects
            ' the detailed one.
            If RPT_SaldosVencidos.RadioGroupDETALLE.SelectedIndex = 0 Then
                .RPT_Name = PathRPT & "SaldosResumido.rpt"
            Else
                .RPT_Name = PathRPT & "Saldos.rpt"
            End If

            lsSubtitulo = RPT_SaldosVencidos.txtSubtitulo.Text
            ' The user alias is looked up from USUARIOS by msUsuarioActivo and placed unquoted in
            ' the record selection formula, so only rows tagged with that value are printed.
            lsUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

            .RPT_FiltroSQL = "{RPT_SALDOS_ENTIDADES.ID_USUARIO}=" & lsUsuario
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1

            .RPT_Parametros = "EMPRESA=" & msEmpresa _
            & "&TITULO_EMPRESA=" & msTituloEmpresa _
            & "&TITULO=Saldos Pendientes" & "&SUBTITULO=" & lsSubtitulo _
            & "&SALDO=" & RPT_SaldosVencidos.txtSaldo.Text _
            & "&TOTALSALDOS=" & SaldoTotalCtaCte

            .ShowDialog()

            .Dispose()
        End With

        Me.Cursor = Cursors.Default

        Call POSICIONAR_NODO("Saldos Vencidos")

        RPT_SaldosVencidos.Dispose()
    End Sub


    Private Sub btnCanjeValores_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCanjeValores.ItemClick
        ModoAddSimple = True
        CanjeValores.ShowDialog()
        CanjeValores.Dispose()
    End Sub

    Public Sub btnCompCompras_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCompCompras.ItemClick
        ModoAddSimple = True
        EsProveedor = True
        EnNegro = False
        IdRegistroActual = -1
        ' The same compensation form handles both sides, and the side is chosen by EsProveedor:
        ' True here for purchases, False in btnCompVentas.
        CompensacionComprobantes.ShowDialog()
        CompensacionComprobantes.Dispose()
    End Sub
    Public Sub btnCompVentas_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCompVentas.ItemClick
        ModoAddSimple = True
        EsProveedor = False
        EnNegro = False
        IdRegistroActual = -1
        CompensacionComprobantes.ShowDialog()
        CompensacionComprobantes.Dispose()
    End Sub

    Private Sub btnVehiculos_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVehiculos.ItemClick
        TituloVentana = "Vehículos - Todos"
        ' The grid panel loads from VistaSQL under the name in NombreTablaGrillaPanel, so these
        ' two fields are set before ACTUALIZAR_GRILLA_PANEL.
        VistaSQL = "SELECT * FROM [VISTA VEHICULOS] ORDER BY VEHICULO"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Vehículos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Vehículos")
        ' Delete is enabled only when the refreshed grid has at least one row.
        If GrillaPanel.GridView1.RowCount > 0 Then
            btnDelVehiculo.Enabled = True
        Else
            btnDelVehiculo.Enabled = False
        End If

    End Sub

    Private Sub btnAddVehiculo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddVehiculo.ItemClick
        ModoAddSimple = True
        AbmVehiculos.ShowDialog()
        AbmVehiculos.Dispose()
        ' ModoAddSimple goes back to False once the add dialog closes, leaving the main grid in
        ' browse mode.
        ModoAddSimple = False

        ' The grid is refreshed and refocused only when it is showing Vehículos and the dialog
        ' left ValorNuevoSimple non-empty; otherwise nothing is reloaded.
        If NombreTablaGrillaPanel = "Vehículos" And (ValorNuevoSimple <> "") Then
            ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
            GrillaPanel.FOCALIZAR_FILA()
        End If
    End Sub
End Class
