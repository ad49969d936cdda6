Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.CGDD = New DevExpress.XtraEditors.CheckEdit
        Me.CGDI = New DevExpress.XtraEditors.CheckEdit
        Me.CEI = New DevExpress.XtraEditors.CheckEdit
        Me.CED = New DevExpress.XtraEditors.CheckEdit
        Me.CCEDI = New DevExpress.XtraEditors.CheckEdit
        Me.CCEDD = New DevExpress.XtraEditors.CheckEdit
        Me.CMGDI = New DevExpress.XtraEditors.CheckEdit
        Me.CMGDD = New DevExpress.XtraEditors.CheckEdit
        Me.CGFTI = New DevExpress.XtraEditors.CheckEdit
        Me.CGFTD = New DevExpress.XtraEditors.CheckEdit
        Me.CGFDD = New DevExpress.XtraEditors.CheckEdit
        Me.CGFDI = New DevExpress.XtraEditors.CheckEdit
        Me.CLLDI = New DevExpress.XtraEditors.CheckEdit
        Me.CLLTI = New DevExpress.XtraEditors.CheckEdit
        Me.CLLDD = New DevExpress.XtraEditors.CheckEdit
        Me.CZI = New DevExpress.XtraEditors.CheckEdit
        Me.CVPTD = New DevExpress.XtraEditors.CheckEdit
        Me.CVPDD = New DevExpress.XtraEditors.CheckEdit
        Me.CVPTI = New DevExpress.XtraEditors.CheckEdit
        Me.CMPTD = New DevExpress.XtraEditors.CheckEdit
        Me.CMPDD = New DevExpress.XtraEditors.CheckEdit
        Me.CMPTI = New DevExpress.XtraEditors.CheckEdit
        Me.CPTI = New DevExpress.XtraEditors.CheckEdit
        Me.CPTD = New DevExpress.XtraEditors.CheckEdit
        Me.CPDD = New DevExpress.XtraEditors.CheckEdit
        Me.CPDI = New DevExpress.XtraEditors.CheckEdit
        Me.CMPDI = New DevExpress.XtraEditors.CheckEdit
        Me.CVPDI = New DevExpress.XtraEditors.CheckEdit
        Me.CLAI = New DevExpress.XtraEditors.CheckEdit
        Me.CLAD = New DevExpress.XtraEditors.CheckEdit
        Me.CZD = New DevExpress.XtraEditors.CheckEdit
        Me.CNEDD = New DevExpress.XtraEditors.CheckEdit
        Me.CNEDI = New DevExpress.XtraEditors.CheckEdit
        Me.CNETI = New DevExpress.XtraEditors.CheckEdit
        Me.CNETD = New DevExpress.XtraEditors.CheckEdit
        Me.CTRTD = New DevExpress.XtraEditors.CheckEdit
        Me.CTRTI = New DevExpress.XtraEditors.CheckEdit
        Me.CTRDI = New DevExpress.XtraEditors.CheckEdit
        Me.CTRDD = New DevExpress.XtraEditors.CheckEdit
        Me.CLLTD = New DevExpress.XtraEditors.CheckEdit
        Me.CPTTD = New DevExpress.XtraEditors.CheckEdit
        Me.CPTTI = New DevExpress.XtraEditors.CheckEdit
        Me.CGTD = New DevExpress.XtraEditors.CheckEdit
        Me.CGTI = New DevExpress.XtraEditors.CheckEdit
        Me.CFTI = New DevExpress.XtraEditors.CheckEdit
        Me.CGLD = New DevExpress.XtraEditors.CheckEdit
        Me.CGLI = New DevExpress.XtraEditors.CheckEdit
        Me.COI = New DevExpress.XtraEditors.CheckEdit
        Me.CRFAI = New DevExpress.XtraEditors.CheckEdit
        Me.CFAI = New DevExpress.XtraEditors.CheckEdit
        Me.CRFAD = New DevExpress.XtraEditors.CheckEdit
        Me.CFAD = New DevExpress.XtraEditors.CheckEdit
        Me.COD = New DevExpress.XtraEditors.CheckEdit
        Me.CPC = New DevExpress.XtraEditors.CheckEdit
        Me.CFTD = New DevExpress.XtraEditors.CheckEdit
        Me.CPOTD = New DevExpress.XtraEditors.CheckEdit
        Me.CPOTI = New DevExpress.XtraEditors.CheckEdit
        Me.CREJS = New DevExpress.XtraEditors.CheckEdit
        Me.CFRENTE = New DevExpress.XtraEditors.CheckEdit
        Me.CREJI = New DevExpress.XtraEditors.CheckEdit
        Me.CPAD = New DevExpress.XtraEditors.CheckEdit
        Me.CCAPO = New DevExpress.XtraEditors.CheckEdit
        Me.CPAR = New DevExpress.XtraEditors.CheckEdit
        Me.CTECH = New DevExpress.XtraEditors.CheckEdit
        Me.CLUN = New DevExpress.XtraEditors.CheckEdit
        Me.CTB = New DevExpress.XtraEditors.CheckEdit
        Me.CPT = New DevExpress.XtraEditors.CheckEdit
        Me.CCPT = New DevExpress.XtraEditors.CheckEdit
        Me.CPAT = New DevExpress.XtraEditors.CheckEdit
        Me.CMGTI = New DevExpress.XtraEditors.CheckEdit
        Me.CMGTD = New DevExpress.XtraEditors.CheckEdit
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.SOLAPAS = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.RPC = New DevExpress.XtraEditors.CheckEdit
        Me.RREJS = New DevExpress.XtraEditors.CheckEdit
        Me.RFRENTE = New DevExpress.XtraEditors.CheckEdit
        Me.RGDD = New DevExpress.XtraEditors.CheckEdit
        Me.RGDI = New DevExpress.XtraEditors.CheckEdit
        Me.REI = New DevExpress.XtraEditors.CheckEdit
        Me.RED = New DevExpress.XtraEditors.CheckEdit
        Me.RCEDI = New DevExpress.XtraEditors.CheckEdit
        Me.RCEDD = New DevExpress.XtraEditors.CheckEdit
        Me.RMGDI = New DevExpress.XtraEditors.CheckEdit
        Me.RMGDD = New DevExpress.XtraEditors.CheckEdit
        Me.RGFTI = New DevExpress.XtraEditors.CheckEdit
        Me.RGFTD = New DevExpress.XtraEditors.CheckEdit
        Me.RGFDD = New DevExpress.XtraEditors.CheckEdit
        Me.RGFDI = New DevExpress.XtraEditors.CheckEdit
        Me.RLLDI = New DevExpress.XtraEditors.CheckEdit
        Me.RLLTI = New DevExpress.XtraEditors.CheckEdit
        Me.RLLDD = New DevExpress.XtraEditors.CheckEdit
        Me.RZI = New DevExpress.XtraEditors.CheckEdit
        Me.RVPTD = New DevExpress.XtraEditors.CheckEdit
        Me.RVPDD = New DevExpress.XtraEditors.CheckEdit
        Me.RVPTI = New DevExpress.XtraEditors.CheckEdit
        Me.RMPTD = New DevExpress.XtraEditors.CheckEdit
        Me.RMPDD = New DevExpress.XtraEditors.CheckEdit
        Me.RMPTI = New DevExpress.XtraEditors.CheckEdit
        Me.RPTI = New DevExpress.XtraEditors.CheckEdit
        Me.RPTD = New DevExpress.XtraEditors.CheckEdit
        Me.RPDD = New DevExpress.XtraEditors.CheckEdit
        Me.RPDI = New DevExpress.XtraEditors.CheckEdit
        Me.RMPDI = New DevExpress.XtraEditors.CheckEdit
        Me.RVPDI = New DevExpress.XtraEditors.CheckEdit
        Me.RLAI = New DevExpress.XtraEditors.CheckEdit
        Me.RLAD = New DevExpress.XtraEditors.CheckEdit
        Me.RZD = New DevExpress.XtraEditors.CheckEdit
        Me.RNEDD = New DevExpress.XtraEditors.CheckEdit
        Me.RNEDI = New DevExpress.XtraEditors.CheckEdit
        Me.RNETI = New DevExpress.XtraEditors.CheckEdit
        Me.RNETD = New DevExpress.XtraEditors.CheckEdit
        Me.RTRTD = New DevExpress.XtraEditors.CheckEdit
        Me.RTRTI = New DevExpress.XtraEditors.CheckEdit
        Me.RTRDI = New DevExpress.XtraEditors.CheckEdit
        Me.RTRDD = New DevExpress.XtraEditors.CheckEdit
        Me.RLLTD = New DevExpress.XtraEditors.CheckEdit
        Me.RPTTD = New DevExpress.XtraEditors.CheckEdit
        Me.RPTTI = New DevExpress.XtraEditors.CheckEdit
        Me.RGTD = New DevExpress.XtraEditors.CheckEdit
        Me.RGTI = New DevExpress.XtraEditors.CheckEdit
        Me.RFTI = New DevExpress.XtraEditors.CheckEdit
        Me.RGLD = New DevExpress.XtraEditors.CheckEdit
        Me.RGLI = New DevExpress.XtraEditors.CheckEdit
        Me.ROI = New DevExpress.XtraEditors.CheckEdit
        Me.RRFAI = New DevExpress.XtraEditors.CheckEdit
        Me.RFAI = New DevExpress.XtraEditors.CheckEdit
        Me.RRFAD = New DevExpress.XtraEditors.CheckEdit
        Me.RFAD = New DevExpress.XtraEditors.CheckEdit
        Me.ROD = New DevExpress.XtraEditors.CheckEdit
        Me.RFTD = New DevExpress.XtraEditors.CheckEdit
        Me.RPOTD = New DevExpress.XtraEditors.CheckEdit
        Me.RPOTI = New DevExpress.XtraEditors.CheckEdit
        Me.RREJI = New DevExpress.XtraEditors.CheckEdit
        Me.RPAD = New DevExpress.XtraEditors.CheckEdit
        Me.RCAPO = New DevExpress.XtraEditors.CheckEdit
        Me.RPAR = New DevExpress.XtraEditors.CheckEdit
        Me.RTECH = New DevExpress.XtraEditors.CheckEdit
        Me.RLUN = New DevExpress.XtraEditors.CheckEdit
        Me.RTB = New DevExpress.XtraEditors.CheckEdit
        Me.RPT = New DevExpress.XtraEditors.CheckEdit
        Me.RCPT = New DevExpress.XtraEditors.CheckEdit
        Me.RPAT = New DevExpress.XtraEditors.CheckEdit
        Me.RMGTI = New DevExpress.XtraEditors.CheckEdit
        Me.RMGTD = New DevExpress.XtraEditors.CheckEdit
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.PanelControlBOTONERA = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.btnBajada2 = New DevExpress.XtraEditors.SimpleButton
        Me.txtEstado = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnCancelar3 = New DevExpress.XtraEditors.SimpleButton
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.CGDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CED.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CCEDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CCEDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMGDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMGDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGFTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGFTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGFDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGFDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLLDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLLTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLLDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CZI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CVPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CVPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CVPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CVPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CZD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNEDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNEDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNETI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNETD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTRTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTRTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTRDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTRDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLLTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPTTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPTTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CGLI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRFAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRFAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPOTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPOTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CREJS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFRENTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CREJI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CCAPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTECH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CCPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMGTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMGTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SOLAPAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SOLAPAS.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RPC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RREJS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFRENTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RED.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCEDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCEDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMGDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMGDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGFTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGFTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGFDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGFDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLLDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLLTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLLDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RZI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RVPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RVPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RVPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RVPDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RZD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RNEDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RNEDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RNETI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RNETD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTRTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTRTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTRDI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTRDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLLTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPTTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPTTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGLI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ROI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RRFAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RRFAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ROD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPOTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPOTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RREJI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCAPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTECH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMGTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RMGTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlBOTONERA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlBOTONERA.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.CGDD)
        Me.GroupControl4.Controls.Add(Me.CGDI)
        Me.GroupControl4.Controls.Add(Me.CEI)
        Me.GroupControl4.Controls.Add(Me.CED)
        Me.GroupControl4.Controls.Add(Me.CCEDI)
        Me.GroupControl4.Controls.Add(Me.CCEDD)
        Me.GroupControl4.Controls.Add(Me.CMGDI)
        Me.GroupControl4.Controls.Add(Me.CMGDD)
        Me.GroupControl4.Controls.Add(Me.CGFTI)
        Me.GroupControl4.Controls.Add(Me.CGFTD)
        Me.GroupControl4.Controls.Add(Me.CGFDD)
        Me.GroupControl4.Controls.Add(Me.CGFDI)
        Me.GroupControl4.Controls.Add(Me.CLLDI)
        Me.GroupControl4.Controls.Add(Me.CLLTI)
        Me.GroupControl4.Controls.Add(Me.CLLDD)
        Me.GroupControl4.Controls.Add(Me.CZI)
        Me.GroupControl4.Controls.Add(Me.CVPTD)
        Me.GroupControl4.Controls.Add(Me.CVPDD)
        Me.GroupControl4.Controls.Add(Me.CVPTI)
        Me.GroupControl4.Controls.Add(Me.CMPTD)
        Me.GroupControl4.Controls.Add(Me.CMPDD)
        Me.GroupControl4.Controls.Add(Me.CMPTI)
        Me.GroupControl4.Controls.Add(Me.CPTI)
        Me.GroupControl4.Controls.Add(Me.CPTD)
        Me.GroupControl4.Controls.Add(Me.CPDD)
        Me.GroupControl4.Controls.Add(Me.CPDI)
        Me.GroupControl4.Controls.Add(Me.CMPDI)
        Me.GroupControl4.Controls.Add(Me.CVPDI)
        Me.GroupControl4.Controls.Add(Me.CLAI)
        Me.GroupControl4.Controls.Add(Me.CLAD)
        Me.GroupControl4.Controls.Add(Me.CZD)
        Me.GroupControl4.Controls.Add(Me.CNEDD)
        Me.GroupControl4.Controls.Add(Me.CNEDI)
        Me.GroupControl4.Controls.Add(Me.CNETI)
        Me.GroupControl4.Controls.Add(Me.CNETD)
        Me.GroupControl4.Controls.Add(Me.CTRTD)
        Me.GroupControl4.Controls.Add(Me.CTRTI)
        Me.GroupControl4.Controls.Add(Me.CTRDI)
        Me.GroupControl4.Controls.Add(Me.CTRDD)
        Me.GroupControl4.Controls.Add(Me.CLLTD)
        Me.GroupControl4.Controls.Add(Me.CPTTD)
        Me.GroupControl4.Controls.Add(Me.CPTTI)
        Me.GroupControl4.Controls.Add(Me.CGTD)
        Me.GroupControl4.Controls.Add(Me.CGTI)
        Me.GroupControl4.Controls.Add(Me.CFTI)
        Me.GroupControl4.Controls.Add(Me.CGLD)
        Me.GroupControl4.Controls.Add(Me.CGLI)
        Me.GroupControl4.Controls.Add(Me.COI)
        Me.GroupControl4.Controls.Add(Me.CRFAI)
        Me.GroupControl4.Controls.Add(Me.CFAI)
        Me.GroupControl4.Controls.Add(Me.CRFAD)
        Me.GroupControl4.Controls.Add(Me.CFAD)
        Me.GroupControl4.Controls.Add(Me.COD)
        Me.GroupControl4.Controls.Add(Me.CPC)
        Me.GroupControl4.Controls.Add(Me.CFTD)
        Me.GroupControl4.Controls.Add(Me.CPOTD)
        Me.GroupControl4.Controls.Add(Me.CPOTI)
        Me.GroupControl4.Controls.Add(Me.CREJS)
        Me.GroupControl4.Controls.Add(Me.CFRENTE)
        Me.GroupControl4.Controls.Add(Me.CREJI)
        Me.GroupControl4.Controls.Add(Me.CPAD)
        Me.GroupControl4.Controls.Add(Me.CCAPO)
        Me.GroupControl4.Controls.Add(Me.CPAR)
        Me.GroupControl4.Controls.Add(Me.CTECH)
        Me.GroupControl4.Controls.Add(Me.CLUN)
        Me.GroupControl4.Controls.Add(Me.CTB)
        Me.GroupControl4.Controls.Add(Me.CPT)
        Me.GroupControl4.Controls.Add(Me.CCPT)
        Me.GroupControl4.Controls.Add(Me.CPAT)
        Me.GroupControl4.Controls.Add(Me.CMGTI)
        Me.GroupControl4.Controls.Add(Me.CMGTD)
        Me.GroupControl4.Controls.Add(Me.PictureEdit1)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(945, 582)
        Me.GroupControl4.TabIndex = 34
        Me.GroupControl4.Text = "Croquis despiece de CAMBIO de REPUESTOS"
        '
        'CGDD
        '
        Me.CGDD.Location = New System.Drawing.Point(232, 167)
        Me.CGDD.Name = "CGDD"
        Me.CGDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGDD.Properties.Appearance.Options.UseBackColor = True
        Me.CGDD.Properties.Appearance.Options.UseFont = True
        Me.CGDD.Properties.Appearance.Options.UseForeColor = True
        Me.CGDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGDD.Properties.Caption = "GDD"
        Me.CGDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem1.Text = "AutoParte"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "GUARDABARRO DELANTERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CGDD.SuperTip = SuperToolTip1
        Me.CGDD.TabIndex = 89
        '
        'CGDI
        '
        Me.CGDI.Location = New System.Drawing.Point(232, 409)
        Me.CGDI.Name = "CGDI"
        Me.CGDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGDI.Properties.Appearance.Options.UseBackColor = True
        Me.CGDI.Properties.Appearance.Options.UseFont = True
        Me.CGDI.Properties.Appearance.Options.UseForeColor = True
        Me.CGDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGDI.Properties.Caption = "GDI"
        Me.CGDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem2.Text = "AutoPartes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "GUARDABARRO DELANTERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.CGDI.SuperTip = SuperToolTip2
        Me.CGDI.TabIndex = 89
        '
        'CEI
        '
        Me.CEI.Location = New System.Drawing.Point(377, 556)
        Me.CEI.Name = "CEI"
        Me.CEI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CEI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CEI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CEI.Properties.Appearance.Options.UseBackColor = True
        Me.CEI.Properties.Appearance.Options.UseFont = True
        Me.CEI.Properties.Appearance.Options.UseForeColor = True
        Me.CEI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CEI.Properties.Caption = "EI"
        Me.CEI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem3.Text = "AutoParte"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "ESPEJO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.CEI.SuperTip = SuperToolTip3
        Me.CEI.TabIndex = 37
        '
        'CED
        '
        Me.CED.Location = New System.Drawing.Point(377, 25)
        Me.CED.Name = "CED"
        Me.CED.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CED.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CED.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CED.Properties.Appearance.Options.UseBackColor = True
        Me.CED.Properties.Appearance.Options.UseFont = True
        Me.CED.Properties.Appearance.Options.UseForeColor = True
        Me.CED.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CED.Properties.Caption = "ED"
        Me.CED.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem4.Text = "AutoParte"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "ESPEJO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.CED.SuperTip = SuperToolTip4
        Me.CED.TabIndex = 37
        '
        'CCEDI
        '
        Me.CCEDI.Location = New System.Drawing.Point(405, 529)
        Me.CCEDI.Name = "CCEDI"
        Me.CCEDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CCEDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CCEDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CCEDI.Properties.Appearance.Options.UseBackColor = True
        Me.CCEDI.Properties.Appearance.Options.UseFont = True
        Me.CCEDI.Properties.Appearance.Options.UseForeColor = True
        Me.CCEDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CCEDI.Properties.Caption = "CEDI"
        Me.CCEDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem5.Text = "AutoParte"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "CARCAZA ESPEJO DEL. IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.CCEDI.SuperTip = SuperToolTip5
        Me.CCEDI.TabIndex = 37
        '
        'CCEDD
        '
        Me.CCEDD.Location = New System.Drawing.Point(405, 63)
        Me.CCEDD.Name = "CCEDD"
        Me.CCEDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CCEDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CCEDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CCEDD.Properties.Appearance.Options.UseBackColor = True
        Me.CCEDD.Properties.Appearance.Options.UseFont = True
        Me.CCEDD.Properties.Appearance.Options.UseForeColor = True
        Me.CCEDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CCEDD.Properties.Caption = "CEDD"
        Me.CCEDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem6.Text = "AutoParte"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "CARCAZA ESPEJO DEL. DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.CCEDD.SuperTip = SuperToolTip6
        Me.CCEDD.TabIndex = 37
        '
        'CMGDI
        '
        Me.CMGDI.Location = New System.Drawing.Point(242, 538)
        Me.CMGDI.Name = "CMGDI"
        Me.CMGDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMGDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMGDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMGDI.Properties.Appearance.Options.UseBackColor = True
        Me.CMGDI.Properties.Appearance.Options.UseFont = True
        Me.CMGDI.Properties.Appearance.Options.UseForeColor = True
        Me.CMGDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMGDI.Properties.Caption = "MGDI"
        Me.CMGDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem7.Text = "AutoParte"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "MOLDURA GUARDABARRO DEL. IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.CMGDI.SuperTip = SuperToolTip7
        Me.CMGDI.TabIndex = 37
        '
        'CMGDD
        '
        Me.CMGDD.Location = New System.Drawing.Point(242, 36)
        Me.CMGDD.Name = "CMGDD"
        Me.CMGDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMGDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMGDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMGDD.Properties.Appearance.Options.UseBackColor = True
        Me.CMGDD.Properties.Appearance.Options.UseFont = True
        Me.CMGDD.Properties.Appearance.Options.UseForeColor = True
        Me.CMGDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMGDD.Properties.Caption = "MGDD"
        Me.CMGDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem8.Text = "AutoParte"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "MOLDURA GUARDABARRO DEL. DERECHO"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.CMGDD.SuperTip = SuperToolTip8
        Me.CMGDD.TabIndex = 37
        '
        'CGFTI
        '
        Me.CGFTI.Location = New System.Drawing.Point(680, 423)
        Me.CGFTI.Name = "CGFTI"
        Me.CGFTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGFTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGFTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGFTI.Properties.Appearance.Options.UseBackColor = True
        Me.CGFTI.Properties.Appearance.Options.UseFont = True
        Me.CGFTI.Properties.Appearance.Options.UseForeColor = True
        Me.CGFTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGFTI.Properties.Caption = "GFTI"
        Me.CGFTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem9.Text = "AutoParte"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "GUARDA FANGO TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.CGFTI.SuperTip = SuperToolTip9
        Me.CGFTI.TabIndex = 37
        '
        'CGFTD
        '
        Me.CGFTD.Location = New System.Drawing.Point(682, 171)
        Me.CGFTD.Name = "CGFTD"
        Me.CGFTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGFTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGFTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGFTD.Properties.Appearance.Options.UseBackColor = True
        Me.CGFTD.Properties.Appearance.Options.UseFont = True
        Me.CGFTD.Properties.Appearance.Options.UseForeColor = True
        Me.CGFTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGFTD.Properties.Caption = "GFTD"
        Me.CGFTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem10.Text = "AutoParte"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "GUARDA FANGO TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.CGFTD.SuperTip = SuperToolTip10
        Me.CGFTD.TabIndex = 37
        '
        'CGFDD
        '
        Me.CGFDD.Location = New System.Drawing.Point(184, 111)
        Me.CGFDD.Name = "CGFDD"
        Me.CGFDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGFDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGFDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGFDD.Properties.Appearance.Options.UseBackColor = True
        Me.CGFDD.Properties.Appearance.Options.UseFont = True
        Me.CGFDD.Properties.Appearance.Options.UseForeColor = True
        Me.CGFDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGFDD.Properties.Caption = "GFDD"
        Me.CGFDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "Autoparte"
        ToolTipTitleItem12.LeftIndent = 6
        ToolTipTitleItem12.Text = "GUARDA FANGO DELANTERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipTitleItem12)
        Me.CGFDD.SuperTip = SuperToolTip11
        Me.CGFDD.TabIndex = 37
        '
        'CGFDI
        '
        Me.CGFDI.Location = New System.Drawing.Point(184, 469)
        Me.CGFDI.Name = "CGFDI"
        Me.CGFDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGFDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGFDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGFDI.Properties.Appearance.Options.UseBackColor = True
        Me.CGFDI.Properties.Appearance.Options.UseFont = True
        Me.CGFDI.Properties.Appearance.Options.UseForeColor = True
        Me.CGFDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGFDI.Properties.Caption = "GFDI"
        Me.CGFDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "GUARDA FANGO DELANTERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem13)
        SuperToolTip12.Items.Add(ToolTipItem11)
        Me.CGFDI.SuperTip = SuperToolTip12
        Me.CGFDI.TabIndex = 37
        '
        'CLLDI
        '
        Me.CLLDI.Location = New System.Drawing.Point(287, 436)
        Me.CLLDI.Name = "CLLDI"
        Me.CLLDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLLDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLLDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLLDI.Properties.Appearance.Options.UseBackColor = True
        Me.CLLDI.Properties.Appearance.Options.UseFont = True
        Me.CLLDI.Properties.Appearance.Options.UseForeColor = True
        Me.CLLDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLLDI.Properties.Caption = "LLDI"
        Me.CLLDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "LLANTA DELANTERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem14)
        SuperToolTip13.Items.Add(ToolTipItem12)
        Me.CLLDI.SuperTip = SuperToolTip13
        Me.CLLDI.TabIndex = 37
        '
        'CLLTI
        '
        Me.CLLTI.Location = New System.Drawing.Point(612, 427)
        Me.CLLTI.Name = "CLLTI"
        Me.CLLTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLLTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLLTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLLTI.Properties.Appearance.Options.UseBackColor = True
        Me.CLLTI.Properties.Appearance.Options.UseFont = True
        Me.CLLTI.Properties.Appearance.Options.UseForeColor = True
        InitializeComponentCambiarPuertasRuedas()
        InitializeComponentCambiarFrenteCola()
        InitializeComponentSolapaReparar()
        InitializeComponentRepararPuertasRuedas()
        InitializeComponentSolapaAdicionales()
        InitializeComponentFinInicializacion()
    End Sub
End Class
