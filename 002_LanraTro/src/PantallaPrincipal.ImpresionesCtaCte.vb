' Menu handlers on the main form that print reports, open the article and inspection grids and
' build a period balance summary. Most report handlers share one flow: an optional filter dialog,
' a check of mbCancelar once it closes, then filling the shared Reportes form (file, selection
' formula, mode, copies, parameters), showing it and disposing it. Grid handlers set shared state
' such as TituloVentana, VistaSQL, NombreTablaGrillaPanel and FiltrosGrilla before calling
' ACTUALIZAR_GRILLA_PANEL, so the assignments must come first. RPT_CTACTES_PERIODO clears the
' current user's rows in [RPT SALDOS], refills them once per entity, and then prints only that
' user's rows.
Imports System.Data.SqlClient

Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnImprimirTurnos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImprimirTurnos.ItemClick

        Application.DoEvents()
        ' NombreReporte is assigned before the filter dialog opens, so the value is already in
        ' place while that dialog runs.
        NombreReporte = "Turnos"
        RPT_FiltroFechas.ShowDialog()

        ' mbCancelar is read only after the dialog has closed. When it is true, the filter form is
        ' disposed and nothing is printed.
        If mbCancelar Then
            RPT_FiltroFechas.Dispose()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim Subtitulo As String
        With Reportes
            .RPT_Name = PathRPT & "Turnos.rpt"
            Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Parameters are name=value pairs joined by "&". For a subtitle S the string ends
            ' "TITULO=Agenda de Turnos&SUBTITULO=S", with S taken as typed in the filter box.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "TITULO_EMPRESA=" & msTituloEmpresa & "&" & "TITULO=" & "Agenda de Turnos" & "&SUBTITULO=" & Subtitulo
            .ShowDialog()
            ' Reportes is disposed after every print, and each handler sets all the properties it
            ' needs again before showing it.
            .Dispose()
        End With

        Cursor = Cursors.Default
        RPT_FiltroFechas.Dispose()

    End Sub

    ''' <summary>
    ''' Same flow as the appointments report, with OtPendientes.rpt and the title "Ordenes
    ''' Pendientes".
    ''' </summary>
    Private Sub btnImprimeOrdenesPendientes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImprimeOrdenesPendientes.ItemClick

        Application.DoEvents()
        NombreReporte = "OrdenesPendientes"
        RPT_FiltroFechas.ShowDialog()

        If mbCancelar Then
            RPT_FiltroFechas.Dispose()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim Subtitulo As String
        With Reportes
            .RPT_Name = PathRPT & "OtPendientes.rpt"
            Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "TITULO_EMPRESA=" & msTituloEmpresa & "&" & "TITULO=" & "Ordenes Pendientes" & "&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With

        Cursor = Cursors.Default
        RPT_FiltroFechas.Dispose()

    End Sub

    ''' <summary>
    ''' Prints a blank form, so there is no filter dialog and the selection formula is empty.
    ''' </summary>
    Private Sub btnPeritajeBlanco_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPeritajeBlanco.ItemClick

        Cursor = Cursors.WaitCursor
        With Reportes
            .RPT_Name = PathRPT & "PeritajeBlanco.rpt"
            .RPT_FiltroSQL = ""
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' The CR-LF characters sit inside the EMPRESA_DETALLE value, not between parameters,
            ' so msLinea1 to msLinea3 print as three lines under one parameter.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3
            .ShowDialog()
            .Dispose()
        End With

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same as the blank peritaje handler, but with ProformaBlanco.rpt.
    ''' </summary>
    Private Sub btnProformaBlanco_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnProformaBlanco.ItemClick

        Cursor = Cursors.WaitCursor

        With Reportes
            .RPT_Name = PathRPT & "ProformaBlanco.rpt"
            .RPT_FiltroSQL = ""
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3
            .ShowDialog()
            .Dispose()
        End With

        Cursor = Cursors.Default


    End Sub

    Private Sub btnSegRepuestos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSegRepuestos.ItemClick

        ' msOtRepuesto is set to "T" before the follow-up dialog opens, and the dialog is disposed
        ' once it closes.
        msOtRepuesto = "T"

        SeguimientoRepuestos.ShowDialog()
        SeguimientoRepuestos.Dispose()

    End Sub

    Public Sub btnReportesEstadisticos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportesEstadisticos.ItemClick
        MOSTRAR_FORM("PanelReportes")
    End Sub

    Private Sub btnReportesGenerales_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportesGenerales.ItemClick
        ' Moves the menu tree to the named node first, then refreshes that node.
        POSICIONAR_NODO("Reportes e Informes")
        ARBOL_MENU_ACTUALIZA_NODO("Reportes e Informes")
    End Sub

    Private Sub btnItemServicios_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemServicios.ItemClick

        TituloVentana = "Items Servicios - Todos"
        ' When the SISBUS parameter is "S", the first query is limited to TOP 10 rows. Otherwise
        ' every article is loaded.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS] "
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS] "
        End If
        ModoAddSimple = False
        FiltrosGrilla = True
        NombreTablaGrillaPanel = "Articulos"

        ' The shared variables above are set before this refresh so that it runs with this
        ' window's query and table.
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")

        ' BarButtonItem51 is enabled only when the refreshed grid has at least one row.
        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If

        'GAP REPUESTOS
        mbBuscaGrillaRepuestos = False

        ' mbBuscaGrillaRepuestos stays false while the radio indexes change and is set back to
        ' true before the search runs explicitly. Index 4 here, against 3 in the mechanics
        ' handler, is what separates the two lists.
        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 4
        mbBuscaGrillaRepuestos = True

        ' Calls the filter's search handler directly, with Nothing for sender and args.
        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Identical to the services handler except for the title and a TIPO_ITEM index of 3.
    ''' </summary>
    Private Sub btnItemMecanica_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemMecanica.ItemClick

        TituloVentana = "Items de Mecánica - Todos"
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS] "
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS] "
        End If
        ModoAddSimple = False
        FiltrosGrilla = True
        NombreTablaGrillaPanel = "Articulos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")
        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If

        'GAP REPUESTOS
        mbBuscaGrillaRepuestos = False

        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 3
        mbBuscaGrillaRepuestos = True

        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Builds the period balance report: it asks for a date range, fills [RPT SALDOS] for every
    ''' matching entity, and then shows SaldosPeriodo.rpt.
    ''' </summary>
    Sub RPT_CTACTES_PERIODO()

        ' The filter form is disposed before it is shown as well as after it closes.
        RPT_FiltroGanancias.Dispose()
        Application.DoEvents()

        RPT_FiltroGanancias.ShowDialog()
        If mbCancelar Then
            RPT_FiltroGanancias.Dispose()
            Exit Sub
        End If

        Dim cmd As SqlCommand
        Dim con As SqlConnection

        Dim DesdeSel, HastaSel As String

        ' The dates are read as text before the form is disposed. They go unchanged into
        ' REGISTRAR_SALDOS_PERIODO and into the subtitle.
        DesdeSel = RPT_FiltroGanancias.txtDesde.Text
        HastaSel = RPT_FiltroGanancias.txtHasta.Text

        RPT_FiltroGanancias.Dispose()

        ' Only this user's rows are deleted. If EJECUTAR_SQL returns False, the routine stops
        ' without printing.
        If Not EJECUTAR_SQL("Delete from [RPT SALDOS] where ID_USUARIO=" & IdUsuarioActivo) Then
            Exit Sub
        End If

        Dim dr As SqlDataReader

        'LOOP ENTIDADES
        Dim TipoEntidad, Titulo As String

        ' EsProveedor selects the entity type and the title. For example, False gives "Cliente"
        ' and "( Saldo Deudor )".
        If EsProveedor Then
            TipoEntidad = "Proveedor"
            Titulo = "( Saldo Acreedor )"
        Else
            TipoEntidad = "Cliente"
            Titulo = "( Saldo Deudor )"
        End If

        con = New SqlConnection(CadenaConexionSQLWindows)
        cmd = New SqlCommand
        Try
            con.Open()

            ' Reads entities with ID_ENTIDAD above zero of the chosen type, ordered by name.
            cmd = New SqlCommand("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD from [ENTIDADES]  " & _
                                     "where ID_ENTIDAD > 0 " & _
                                     "AND TIPO_ENTIDAD='" & TipoEntidad & "' " & _
                                     "order by ENTIDAD", con)
            dr = cmd.ExecuteReader

            With dr
                If .HasRows Then

                    While dr.Read

                        ' Makes one call per entity, passing its id as a string together with the
                        ' same date range.
                        SIS_FuncionesCtaCte.REGISTRAR_SALDOS_PERIODO(CStr(dr("ID_ENTIDAD")), DesdeSel, HastaSel)
                    End While
                End If
            End With

        Finally
            ' The Finally block closes the reader and the connection even when a per-entity call
            ' throws.
            If dr IsNot Nothing Then dr.Close()
            con.Close()
        End Try


        ' The wait cursor is set only for the report step, after the loop has finished.
        Cursor = Cursors.WaitCursor
        'GENERA REPORTE RESUMEN CTA CTE
        With Reportes
            .RPT_Name = PathRPT & "SaldosPeriodo.rpt"
            ' The selection formula limits the report to this user's rows. For example,
            ' IdUsuarioActivo 7 gives "{RPT_SALDOS.ID_USUARIO}=7".
            .RPT_FiltroSQL = "{RPT_SALDOS.ID_USUARIO}=" & IdUsuarioActivo
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1

            ' For example, dates 01/03 and 31/03 give the subtitle "(Fecha de pago desde el 01/03
            ' al 31/03)".
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "TITULO_EMPRESA=" & msTituloEmpresa & "&" & _
                               "TITULO=" & _
                              "Resumen de Cuenta " & Titulo & _
                              "&SUBTITULO=" & _
                              "(Fecha de pago desde el " & DesdeSel & " al " & HastaSel & ")"

            .ShowDialog()
            .Dispose()
        End With

        Cursor = Cursors.Default


    End Sub

    Private Sub btnControlCtaCte_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnControlCtaCte.ItemClick

        Cursor = Cursors.WaitCursor

        ' There is no Try here, so the cursor returns to default only when this call returns
        ' normally.
        Call DEVOLVER_SALDO_ENTIDADES_CONTROL()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Calls LLAMAR_CLOUDCONNECT, then runs btnInspeccion_ItemClick, which shows the notice, calls
    ''' the connector again and reloads the grid. The grid is then refreshed once more before
    ''' AvisoWebService is disposed.
    ''' </summary>
    Public Sub btnSyncWsInspeccion_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSyncWsInspeccion.ItemClick

        Call LLAMAR_CLOUDCONNECT()

        Application.DoEvents()
        AvisoWebService.Show()
        Application.DoEvents()

        ' Nothing is passed because the called handler uses neither sender nor e.
        Call btnInspeccion_ItemClick(Nothing, Nothing)

        Application.DoEvents()

        NombreTablaGrillaPanel = "Inspecciones"
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)

        AvisoWebService.Dispose()

    End Sub

    Private Sub btnInspeccion_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInspeccion.ItemClick

        AvisoWebService.Show()
        Application.DoEvents()

        ' The connector is not waited for. The grid refresh below can run before the sync has
        ' finished.
        Call ESCRIBIR_VARIABLE("WS_SIN", "1")

        ' WS_SIN is written as "1" just before the connector call.
        LLAMAR_CLOUDCONNECT()

        TituloVentana = "Inspecciones - Todas"
        VistaSQL = "SELECT * FROM [INSPECCIONES]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Inspecciones"
        ' EsProveedor is cleared here, and RPT_CTACTES_PERIODO reads the same flag later to choose
        ' between customers and suppliers.
        EsProveedor = False
        FiltrosGrilla = True

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)

        ' After the generic refresh, the first filter option is selected and the query is rebuilt
        ' from it.
        FiltroGrillaInspecciones.RadioGroup1.SelectedIndex = 0
        FiltroGrillaInspecciones.ARMAR_CONSULTA()

        AvisoWebService.Dispose()
    End Sub

    Private Function CONTROL_CTACTE() As Boolean

        ' Counts rows with PROVEEDOR_B=0 whose reference has one of the six listed prefixes and
        ' ends in "-00000000", such as "FCC-0001-00000000". Any match shows the warning and
        ' returns False, while a count of zero returns True.
        If CANTIDAD_REGISTROS("Select REFERENCIA from [CTACTE] where PROVEEDOR_B=0 AND REFERENCIA LIKE '%-00000000' AND (REFERENCIA LIKE 'FCC-%' or REFERENCIA LIKE 'FCE-%' or REFERENCIA LIKE 'NCC-%' or REFERENCIA LIKE 'NCE-%' or REFERENCIA LIKE 'NDC-%' or REFERENCIA LIKE 'NDE-%' )") > 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró una incoherencia de numeración en cuenta corriente, comuníquese con el administrador para solucionar el inconveniente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function


End Class
