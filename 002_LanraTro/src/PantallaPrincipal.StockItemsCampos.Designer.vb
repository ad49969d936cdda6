Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnAvisoDebitoCompras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAvisoCreditoCompras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnVencimOT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTesting As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupTesting As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnAlarmas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupAlarmas As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnAddAlarma As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelAlarma As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovStock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovCajas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup32 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnRecibosVentas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHistorialVehiculo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage6 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup33 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnVarTaller As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelRem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddRem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPaqueteReparaciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddPaquete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelPaquete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnComposicionSaldos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnComposicionSaldosClientes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGenerarListaPrecios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemNoInventario As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemInventario As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemManoDeObra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemOtros As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTableroCompras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTableroVentas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTableroStock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRptPersonales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDepurarPresupuestosVencidos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPedidos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddPedido As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelPedido As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNPD As DevExpress.XtraBars.BarButtonItem

End Class
