Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CMGTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents CMGDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CED As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CCEDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLLDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLLTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLLDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLLTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPAT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPTTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CZI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CZD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPOTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPOTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CFTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CFTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPAR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CTECH As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLUN As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CREJI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CCAPO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents COI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents COD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CEI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CCEDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMGDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMGTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CFAI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CFAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLAI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CLAD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CVPTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CVPDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CVPTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CVPDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMPTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMPDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMPTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CMPDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CGDD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CGDI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CGTD As DevExpress.XtraEditors.CheckEdit

End Class
