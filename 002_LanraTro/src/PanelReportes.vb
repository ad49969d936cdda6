' Shows a panel of clickable labels that each start a report run. A label's click passes a fixed
' menu key to evento_click, and its hover and leave handlers restyle it through setear_encima and
' setear_salida. For each key, evento_click stores the report name in a project-wide global and
' shows the date filter dialog modally. It stops if the global cancel flag is set; otherwise it
' fills the shared Reportes form with a report file, filter text and an ampersand-joined parameter
' string, then shows it. The billing-by-items key first rebuilds the current user's rows in the
' RPT_05 table and chooses file names and titles from the EsProveedor global, which the two labels
' that use it set before calling.
Imports DevExpress.XtraEditors
Public Class PanelReportes

    ''' <summary>
    ''' Click handlers only forward a hard-coded key, so the label-to-report mapping lives in these
    ''' handlers and the Select Case keys must stay in step with them.
    ''' </summary>
    Private Sub lbl00_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl00.Click
        evento_click("MENU00")
    End Sub

    Private Sub lbl00_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl00.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl00_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl00.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    Private Sub lbl02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl02.Click
        evento_click("MENU02")
    End Sub

    Private Sub lbl02_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl02.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl02.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    Private Sub lbl01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl01.Click
        evento_click("MENU01")
    End Sub

    Private Sub lbl01_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl01.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl01.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    ''' <summary>
    ''' Hover styling uses a lighter gray foreground and a hand cursor, and setear_salida restores
    ''' the darker gray and default cursor, so change the two colors as a pair.
    ''' </summary>
    Public Sub setear_encima(ByVal X As LabelControl)
        X.Tag = "MENU00"
        X.ForeColor = Color.FromArgb(187, 192, 196)
        X.Cursor = Cursors.Hand
    End Sub
    Public Sub setear_salida(ByVal X As LabelControl)
        X.ForeColor = Color.FromArgb(132, 141, 149)
        X.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs one report for a menu key. Keys are matched case-insensitively through ToUpper, so
    ''' "menu01" behaves like "MENU01". A key with no Case, such as "MENU06", does nothing, and a
    ''' Nothing key throws before any dialog opens.
    ''' </summary>
    Public Sub evento_click(ByVal tag As String)
        Dim SUBTITULO As String
        Dim SUBTITULO_PRE As String
        Dim SUBTITULO_PRE_OT As String
        Dim SUBTITULO_RPT05 As String
        Dim ID_USUARIO As String

        Select Case tag.ToUpper
            Case "MENU00"
                ' Processes pending window messages, such as the hover repaint, before the modal
                ' filter dialog takes over input.
                System.Windows.Forms.Application.DoEvents()
                ' The global is assigned before ShowDialog, so anything reading it while the
                ' filter dialog is open sees this report's name.
                USR_VariablesGlobalesProyecto.NombreReporte = "Ordenes agrupadas x Seguro"
                RPT_FiltroFechas.ShowDialog()
                ' The dialog is modal, so the cancel flag is read only after it closes. On cancel
                ' the filter form is disposed and the method returns before the wait cursor is set
                ' or Reportes is touched.
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' Reportes and RPT_FiltroFechas are used through their type names as default form
                ' instances, and each branch disposes both, so the next click gets fresh forms
                ' with empty fields.
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "OtSeguros.rpt"
                    SUBTITULO = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    ' Builds a key=value list joined by ampersands. With company "E1", company
                    ' title "T1" and subtitle "Enero", this gives
                    ' "EMPRESA=E1&TITULO_EMPRESA=T1&TITULO=Ordenes agrupadas por Compañia de
                    ' Seguro&SUBTITULO=Enero".
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                      "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & _
                                      "&TITULO=Ordenes agrupadas por Compañia de Seguro" & _
                                      "&SUBTITULO=" & SUBTITULO
                    ' ShowDialog blocks until the report window closes, so the wait cursor stays
                    ' on this panel for the whole viewing time and is reset only afterwards.
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                ' The filter form is disposed only after its subtitle and filter text have been
                ' copied into Reportes above.
                RPT_FiltroFechas.Dispose()
            ' Uses the same steps as MENU00, with only the report file, NombreReporte and TITULO
            ' changed; an edit to one branch usually belongs in all of them.
            Case "MENU01"
                System.Windows.Forms.Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Ordenes agrupadas x Estado"
                RPT_FiltroFechas.ShowDialog()
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "OtEstados.rpt"
                    SUBTITULO = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                      "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & _
                                      "&TITULO=Ordenes agrupadas por Estados" & _
                                      "&SUBTITULO=" & SUBTITULO
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                RPT_FiltroFechas.Dispose()
            Case "MENU02"
                System.Windows.Forms.Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Ordenes Cerradas"
                RPT_FiltroFechas.ShowDialog()
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "OtCerradas.rpt"
                    SUBTITULO = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                      "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & _
                                      "&TITULO=Ordenes Cerradas" & _
                                      "&SUBTITULO=" & SUBTITULO
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                RPT_FiltroFechas.Dispose()

            ' The budget reports follow the same steps and keep the subtitle in their own
            ' variable, which still holds the filter dialog's subtitle text.
            Case "MENU03"
                System.Windows.Forms.Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Presupuestos agrupados x Estado"
                RPT_FiltroFechas.ShowDialog()
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "PreEstados.rpt"
                    SUBTITULO_PRE = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                      "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & _
                                      "&TITULO=Presupuestos agrupados por Estados" & _
                                      "&SUBTITULO=" & SUBTITULO_PRE
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                RPT_FiltroFechas.Dispose()
            Case "MENU04"
                System.Windows.Forms.Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Presupuestos agrupados x Fecha Entrega OT"
                RPT_FiltroFechas.ShowDialog()
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "PreEstadosOtCierre.rpt"
                    SUBTITULO_PRE_OT = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                      "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & _
                                      "&TITULO=Presupuestos agrupados x Fecha Entrega OT" & _
                                      "&SUBTITULO=" & SUBTITULO_PRE_OT
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                RPT_FiltroFechas.Dispose()

            ' Billing-by-items export, reached from lbl05 with EsProveedor False and from lbl06
            ' with it True. The flag selects the GENERAR_RPT05 mode, the output file name and the
            ' title.
            Case "MENU05"
                System.Windows.Forms.Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Facturación por Items (Excel)"
                RPT_FiltroFechas.ShowDialog()
                If USR_VariablesGlobalesProyecto.mbCancelar Then RPT_FiltroFechas.Dispose() : Exit Sub

                ' Resolves the active user's alias to ID_USUARIO. The value is used both to clear
                ' and fill RPT_05 and to filter the report, so each user's rows are kept apart in
                ' the shared table.
                ID_USUARIO = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", _
                                                         USR_VariablesGlobalesProyecto.msUsuarioActivo, _
                                                         True)

                'VACIAR LA TABLA RP05
                If Not USR_SQL.EJECUTAR_SQL("delete from [RPT_05] where ID_USUARIO=" & ID_USUARIO) Then
                    ' If the delete reports failure, the run stops here after disposing the filter
                    ' form, so no report is built from rows that were not cleared.
                    RPT_FiltroFechas.Dispose() : Exit Sub
                End If
                ' Blocks the UI thread for one second between clearing and refilling RPT_05, and
                ' for half a second after the fill; the panel does not repaint during these waits.
                Threading.Thread.Sleep(1000)
                If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                    ' Fills RPT_05 for this user from the dialog's Desde and Hasta text as typed,
                    ' with the mode string chosen by EsProveedor as the last argument.
                    USR_SQL.GENERAR_RPT05(ID_USUARIO, RPT_FiltroFechas.txtDesde.Text, RPT_FiltroFechas.txtHasta.Text, "Proveedor")
                Else
                    USR_SQL.GENERAR_RPT05(ID_USUARIO, RPT_FiltroFechas.txtDesde.Text, RPT_FiltroFechas.txtHasta.Text, "Cliente")
                End If

                Threading.Thread.Sleep(500)

                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "FacturacionItemsExcel.rpt"
                    SUBTITULO_RPT05 = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    ' This appends the per-user condition after the date filter text,
                    ' joined with AND when a date filter is present.
                    If .RPT_FiltroSQL <> "" Then .RPT_FiltroSQL &= " AND "
                    ' With user 7 and an empty date filter the result is "{RPT_05.ID_USUARIO}=7";
                    ' with date filter F it becomes "F AND {RPT_05.ID_USUARIO}=7".
                    .RPT_FiltroSQL &= "{RPT_05.ID_USUARIO}=" & ID_USUARIO
                    ' Print mode is set to the literal 7 here, while the other branches use
                    ' ModoDeImpresion.Dialogo.
                    .RPT_ModoImpresion = 7
                    .RPT_CopiasImpresion = 1
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        ' Output goes to a fixed folder. The supplier run writes the
                        ' purchases-named workbook and the customer run writes the plain one, so
                        ' the two modes do not overwrite each other's file.
                        .RPT_PATH_XLS = "C:\sistemasobrinia\lanratro\" & "facturacion_items_compras.xls"
                    Else
                        .RPT_PATH_XLS = "C:\sistemasobrinia\lanratro\" & "facturacion_items.xls"
                    End If
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        ' These parameter strings carry no TITULO_EMPRESA entry, unlike the other
                        ' branches, and only the title text differs between the supplier and
                        ' customer forms.
                        .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                        "&TITULO=" & "Facturación por Items (Compras)" & _
                                        "&SUBTITULO=" & SUBTITULO_RPT05
                    Else
                        .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                        "&TITULO=" & "Facturación por Items" & _
                                        "&SUBTITULO=" & SUBTITULO_RPT05
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default
                RPT_FiltroFechas.Dispose()
        End Select
    End Sub

    Private Sub lbl03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl03.Click
        evento_click("MENU03")
    End Sub

    Private Sub lbl03_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl03.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl03_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl03.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    Private Sub lbl04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl04.Click
        evento_click("MENU04")
    End Sub

    Private Sub lbl04_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl04.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl04_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl04.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    Private Sub lbl05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05.Click
        ' The flag is set before the call because the MENU05 branch reads it to choose the
        ' customer variant; it stays False in the global after the run.
        USR_VariablesGlobalesProyecto.EsProveedor = False
        evento_click("MENU05")
    End Sub

    Private Sub lbl05_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05.MouseHover
        setear_encima(CType(sender, LabelControl))
    End Sub
    Private Sub lbl05_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05.MouseLeave
        setear_salida(CType(sender, LabelControl))
    End Sub

    Private Sub lbl06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl06.Click
        ' Runs the same MENU05 path in supplier mode. This label has no hover or leave handlers in
        ' this class, so it keeps whatever colors and cursor it already has.
        USR_VariablesGlobalesProyecto.EsProveedor = True
        evento_click("MENU05")
    End Sub

End Class
