''' <summary>
''' Routes the stock panel's buttons to actions on PantallaPrincipal and to the stock dialogs,
''' passing settings through shared variables (TituloVentana, VistaSQL, ModoAddSimple,
''' NombreTablaGrillaPanel, TipoMovimiento) instead of arguments. Each dialog is shown modally and
''' then disposed. The panel grid is refreshed only when it currently shows "Movimientos". The
''' report button reads choices from the filter dialog, builds the report file name and its
''' parameter string, and shows the report.
''' </summary>
Public Class PanelStock
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        PantallaPrincipal.BarButtonItem40_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        PantallaPrincipal.btnItemInventario_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub btnPresupuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPresupuestos.Click

        ' These shared values are assigned before ACTUALIZAR_GRILLA_PANEL runs, so they are in
        ' place when the grid refreshes.
        TituloVentana = "Movimientos - Todos"
        VistaSQL = "SELECT * FROM [VISTA CS] ORDER BY ID_CS"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Movimientos"
        PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)

    End Sub
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' This handler differs from SimpleButton13_Click only in the TipoMovimiento value set
        ' before the dialog opens.
        TipoMovimiento = "E"
        ModoAddSimple = True
        ComprobantesStock.ShowDialog()
        ' Disposing the default form instance makes the next ShowDialog build a fresh form, so no
        ' state is left over from the last use.
        ComprobantesStock.Dispose()
        ' Refreshing only when the grid already shows "Movimientos" keeps any other grid view the
        ' panel is showing.
        If NombreTablaGrillaPanel = "Movimientos" Then PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub

    Private Sub SimpleButton13_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton13.Click
        TipoMovimiento = "S"
        ModoAddSimple = True
        ComprobantesStock.ShowDialog()
        ComprobantesStock.Dispose()
        If NombreTablaGrillaPanel = "Movimientos" Then PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click

        Dim sSubTitulo As String

        Application.DoEvents()

        ' abre el form para carga los parametos de filtrado y ordenamiento de los datos
        RPT_FiltroMovStock.ShowDialog()
        ' mbCancelar is checked after the filter dialog closes. On cancel, the node is reset and
        ' the filter form disposed before leaving, so no report is built.
        If mbCancelar Then
            PantallaPrincipal.POSICIONAR_NODO("Movimientos Stock")
            RPT_FiltroMovStock.Dispose()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        PantallaPrincipal.POSICIONAR_NODO("Movimientos Stock")

        With Reportes

            ' nombre del archivo .RPT a imprimir
            If RPT_FiltroMovStock.RadioGroupDETALLE.SelectedIndex = 0 Then
                ' DETALLE index 0 picks the Articulos reports and any other index picks Depositos.
                ' NIVEL index 0 adds the R suffix. For example, DETALLE 1 with NIVEL 0 gives
                ' KardexDepositosR.rpt.
                If RPT_FiltroMovStock.RadioGroupNIVEL.SelectedIndex = 0 Then
                    .RPT_Name = PathRPT & "KardexArticulosR.rpt"
                Else
                    .RPT_Name = PathRPT & "KardexArticulos.rpt"
                End If
            Else
                If RPT_FiltroMovStock.RadioGroupNIVEL.SelectedIndex = 0 Then
                    .RPT_Name = PathRPT & "KardexDepositosR.rpt"
                Else
                    .RPT_Name = PathRPT & "KardexDepositos.rpt"
                End If
            End If

            ' The subtitle is copied now because the filter form is disposed only after the report
            ' closes.
            sSubTitulo = RPT_FiltroMovStock.txtSubtitulo.Text

            ' filtrado y ordenamiento de los datos
            .RPT_FiltroSQL = RPT_FiltroMovStock.txtFiltro.Text

            ' tipo de salida del informe
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo

            ' cantidad de copias a imprimir
            .RPT_CopiasImpresion = 1

            ' parametros extras hacia el informe .RPT
            If RPT_FiltroMovStock.RadioGroupDETALLE.SelectedIndex = 0 Then
                ' Parameters are name=value pairs joined by &, and the TITULO text follows the
                ' same DETALLE choice as the file name.
                .RPT_Parametros = "EMPRESA=" & msEmpresa & _
                                  "&TITULO_EMPRESA=" & msTituloEmpresa & _
                                  "&TITULO=Movimientos detallado por Artículo" & _
                                  "&SUBTITULO=" & sSubTitulo
            Else
                .RPT_Parametros = "EMPRESA=" & msEmpresa & _
                                  "&TITULO_EMPRESA=" & msTituloEmpresa & _
                                  "&TITULO=Movimientos detallado por Depósito" & _
                                  "&SUBTITULO=" & sSubTitulo
            End If

            ' levanta y muestra el informe
            .ShowDialog()

            .Dispose()

        End With

        Me.Cursor = Cursors.Default
        PantallaPrincipal.POSICIONAR_NODO("Movimientos Stock")
        ' The filter form is disposed last because its controls are read throughout the method.
        RPT_FiltroMovStock.Dispose()

        Exit Sub

    End Sub
End Class
