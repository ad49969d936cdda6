Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnChequeras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents ReportesBancos As DevExpress.XtraBars.BarListItem
    Friend WithEvents btnCanjeValores As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup26 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnCompCompras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCompVentas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageCategory3 As DevExpress.XtraBars.Ribbon.RibbonPageCategory
    Friend WithEvents RibbonPage7 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup28 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnVehiculos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddVehiculo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelVehiculo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPresupuestos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage10 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup29 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage11 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents btnOT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddOT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelOT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup30 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnDelPre As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddPre As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReportesFiscales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage12 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents btnTurnos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnImprimirTurnos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControlLICENCIA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControlLICENCIA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnImportarPadron As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup17 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnFacManual As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaldosPendientes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaldosPendientesProv As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup31 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnRepPend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRepTallAsoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSoporteOperativo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAvisoDebito As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAvisoCredito As DevExpress.XtraBars.BarButtonItem
End Class
