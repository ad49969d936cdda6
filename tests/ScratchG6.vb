Imports LanraTro
Public Class ScratchG6
    <Fact>
    Public Sub AbrirFormularios()
        SesionDePrueba.Iniciar()
        Dim F = LanraTro.My.MyProject.Forms
        Dim lista As New List(Of Func(Of Form)) From {
            Function() F.AbmDepositos, Function() F.AbmArticulos, Function() F.AbmItemsInventario, Function() F.AbmItemsNoInventario,
            Function() F.AbmItemsManoDeObra, Function() F.AbmItemsMecanica, Function() F.AbmItemsServicios, Function() F.AbmItemsOtrosCoceptos,
            Function() F.AbmArticuloPreOt, Function() F.AnularComprobanteStock, Function() F.VistaMovimientos, Function() F.RecomponerSaldosStock,
            Function() F.CargaDeMercaderia, Function() F.AjusteStockLista, Function() F.ListaDePrecios, Function() F.AjusteListaPrecios,
            Function() F.RPT_ListaPrecios, Function() F.RPT_FiltroStock, Function() F.RPT_FiltroMovStock, Function() F.RPT_StockValorizado,
            Function() F.ReportesInformes, Function() F.PanelCompras, Function() F.PanelVentas, Function() F.PanelStock}
        For Each fn In lista
            Dim nombre = ""
            Using r As New RespuestasDeMensajes()
                Try
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                    USR_VariablesGlobalesProyecto.IdRegistroActual = 0
                    Dim frm = fn()
                    nombre = frm.GetType().Name
                    frm.Show()
                    Application.DoEvents()
                    frm.Dispose()
                    Console.WriteLine("OK " & nombre & " " & String.Join(" | ", r.Textos))
                Catch ex As Exception
                    Console.WriteLine("EX " & nombre & " " & String.Join(" | ", r.Textos) & " " & ex.ToString().Split(vbLf(0))(0) & " " & ex.StackTrace.Split(vbLf(0)).FirstOrDefault(Function(l) l.Contains("LanraTro.")))
                End Try
            End Using
        Next
    End Sub
End Class
