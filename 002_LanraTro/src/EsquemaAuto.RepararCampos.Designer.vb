Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RVPTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMPTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMPDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMPTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMPDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RVPDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RLAI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RLAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RZD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RNEDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RNEDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RNETI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RNETD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTRTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTRTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTRDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTRDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RLLTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPTTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPTTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RGTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RGTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RFTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RGLD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RGLI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ROI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RRFAI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RFAI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RRFAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RFAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ROD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RFTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPOTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPOTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RREJI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RCAPO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPAR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTECH As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RLUN As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RTB As DevExpress.XtraEditors.CheckEdit

End Class
