Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuVoucher = New System.Windows.Forms.MenuItem
        Me.mnuContra = New System.Windows.Forms.MenuItem
        Me.mnuRecipt = New System.Windows.Forms.MenuItem
        Me.mnuPayment = New System.Windows.Forms.MenuItem
        Me.mnuReports = New System.Windows.Forms.MenuItem
        Me.mnuBalSheet = New System.Windows.Forms.MenuItem
        Me.mnuGraphYr = New System.Windows.Forms.MenuItem
        Me.mnuReportYear = New System.Windows.Forms.MenuItem
        Me.mnuReportMnth = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuReportGrp = New System.Windows.Forms.MenuItem
        Me.mnuReportAcc = New System.Windows.Forms.MenuItem
        Me.mnuManage = New System.Windows.Forms.MenuItem
        Me.mnuAccount = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuSubAccount = New System.Windows.Forms.MenuItem
        Me.mnuModAc = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuBudgetNew = New System.Windows.Forms.MenuItem
        Me.mnuBudgetView = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.mnuRestore = New System.Windows.Forms.MenuItem
        Me.mnuLogin = New System.Windows.Forms.MenuItem
        Me.mnuCalcTip = New System.Windows.Forms.MenuItem
        Me.mnuMainScr = New System.Windows.Forms.MenuItem
        Me.mnuRegister = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.MnuExit = New System.Windows.Forms.MenuItem
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.pctBoxAbout = New System.Windows.Forms.PictureBox
        Me.pnlAddAccount = New System.Windows.Forms.Panel
        Me.lbltxt2 = New System.Windows.Forms.Label
        Me.lbltxt1 = New System.Windows.Forms.Label
        Me.cmbRecAc = New System.Windows.Forms.ComboBox
        Me.lblRecAc = New System.Windows.Forms.Label
        Me.lblObal = New System.Windows.Forms.Label
        Me.txtObal = New System.Windows.Forms.TextBox
        Me.btnAddAc = New System.Windows.Forms.Button
        Me.txtAddAc = New System.Windows.Forms.TextBox
        Me.lblEntAc = New System.Windows.Forms.Label
        Me.cmbAddAc = New System.Windows.Forms.ComboBox
        Me.lblSelGrp = New System.Windows.Forms.Label
        Me.lblAddAc = New System.Windows.Forms.Label
        Me.pnlModAc = New System.Windows.Forms.Panel
        Me.bntDelete = New System.Windows.Forms.Button
        Me.lblSelG1 = New System.Windows.Forms.Label
        Me.pnlEditAc = New System.Windows.Forms.Panel
        Me.txtEditAmt = New System.Windows.Forms.TextBox
        Me.lblReEntAmt = New System.Windows.Forms.Label
        Me.btnEditAc = New System.Windows.Forms.Button
        Me.txtEditAc = New System.Windows.Forms.TextBox
        Me.lblReEnt = New System.Windows.Forms.Label
        Me.cmbModAc = New System.Windows.Forms.ComboBox
        Me.lblSelAc = New System.Windows.Forms.Label
        Me.lblModAc = New System.Windows.Forms.Label
        Me.pnlViewAll = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.lblView = New System.Windows.Forms.Label
        Me.pnlContra = New System.Windows.Forms.Panel
        Me.lblCBal1 = New System.Windows.Forms.Label
        Me.lblCBal = New System.Windows.Forms.Label
        Me.btnAddContra = New System.Windows.Forms.Button
        Me.cmbCTA = New System.Windows.Forms.ComboBox
        Me.cmbCFA = New System.Windows.Forms.ComboBox
        Me.txtCAmt = New System.Windows.Forms.TextBox
        Me.CDtPicker = New System.Windows.Forms.DateTimePicker
        Me.lblCTA = New System.Windows.Forms.Label
        Me.lblCFA = New System.Windows.Forms.Label
        Me.lblCF = New System.Windows.Forms.Label
        Me.lblCAmt = New System.Windows.Forms.Label
        Me.lblCdate = New System.Windows.Forms.Label
        Me.lblContra = New System.Windows.Forms.Label
        Me.pnlRPVoucher = New System.Windows.Forms.Panel
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.lblCalc = New System.Windows.Forms.Label
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.pnlInput1 = New System.Windows.Forms.Panel
        Me.btnEqual = New System.Windows.Forms.Button
        Me.btnC = New System.Windows.Forms.Button
        Me.btnDivide = New System.Windows.Forms.Button
        Me.btnMultiply = New System.Windows.Forms.Button
        Me.btnMinus = New System.Windows.Forms.Button
        Me.btnPlus = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.lblPRBal = New System.Windows.Forms.Label
        Me.bntPRVoucher = New System.Windows.Forms.Button
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.CMBRPTA = New System.Windows.Forms.ComboBox
        Me.CMBRPFA = New System.Windows.Forms.ComboBox
        Me.txtRPAmt = New System.Windows.Forms.TextBox
        Me.RPDtpicker = New System.Windows.Forms.DateTimePicker
        Me.lblMemo = New System.Windows.Forms.Label
        Me.lblTAcc = New System.Windows.Forms.Label
        Me.lblFrAc = New System.Windows.Forms.Label
        Me.lblRPV = New System.Windows.Forms.Label
        Me.lblAmt = New System.Windows.Forms.Label
        Me.lblVdate = New System.Windows.Forms.Label
        Me.lblVheading = New System.Windows.Forms.Label
        Me.lblPRBal1 = New System.Windows.Forms.Label
        Me.pnlAccount = New System.Windows.Forms.Panel
        Me.AccRD3 = New System.Windows.Forms.RadioButton
        Me.lblaccfa = New System.Windows.Forms.Label
        Me.lblaccf = New System.Windows.Forms.Label
        Me.AccRD2 = New System.Windows.Forms.RadioButton
        Me.AccRD1 = New System.Windows.Forms.RadioButton
        Me.lblAc = New System.Windows.Forms.Label
        Me.lblAccTot = New System.Windows.Forms.Label
        Me.lstAcc = New System.Windows.Forms.ListView
        Me.mnuContext = New System.Windows.Forms.ContextMenu
        Me.mnuContextUpdate = New System.Windows.Forms.MenuItem
        Me.mnuContextDelete = New System.Windows.Forms.MenuItem
        Me.mnuContextSave = New System.Windows.Forms.MenuItem
        Me.btnAcc = New System.Windows.Forms.Button
        Me.dtAcc2 = New System.Windows.Forms.DateTimePicker
        Me.dtAcc1 = New System.Windows.Forms.DateTimePicker
        Me.cmbAcc = New System.Windows.Forms.ComboBox
        Me.lblAccRpt = New System.Windows.Forms.Label
        Me.pnlMonth = New System.Windows.Forms.Panel
        Me.btnMthRpt = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.wbReport = New System.Windows.Forms.WebBrowser
        Me.pnlProgress = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblLoading = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pctBarGraph = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.pctBudgetGraph = New System.Windows.Forms.PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.pctPieGraph = New System.Windows.Forms.PictureBox
        Me.CmbYr = New System.Windows.Forms.ComboBox
        Me.pnlLine = New System.Windows.Forms.Panel
        Me.btnMth = New System.Windows.Forms.Button
        Me.lblYr = New System.Windows.Forms.Label
        Me.cmbMon = New System.Windows.Forms.ComboBox
        Me.lblSelMon = New System.Windows.Forms.Label
        Me.lblMonRpt = New System.Windows.Forms.Label
        Me.pnlGroup = New System.Windows.Forms.Panel
        Me.grpRD3 = New System.Windows.Forms.RadioButton
        Me.lblgrcfa = New System.Windows.Forms.Label
        Me.lblgrcf = New System.Windows.Forms.Label
        Me.grpRD2 = New System.Windows.Forms.RadioButton
        Me.grpRD1 = New System.Windows.Forms.RadioButton
        Me.lblgt = New System.Windows.Forms.Label
        Me.lblGrpTot = New System.Windows.Forms.Label
        Me.lstGrp = New System.Windows.Forms.ListView
        Me.bntGrp = New System.Windows.Forms.Button
        Me.dtgrp2 = New System.Windows.Forms.DateTimePicker
        Me.dtgrp1 = New System.Windows.Forms.DateTimePicker
        Me.cmbGrp = New System.Windows.Forms.ComboBox
        Me.lblGrpRpt = New System.Windows.Forms.Label
        Me.pnlNewBudget = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnBgNew = New System.Windows.Forms.Button
        Me.lblNewBudget = New System.Windows.Forms.Label
        Me.lblBgAcc = New System.Windows.Forms.Label
        Me.cmbBgAcc = New System.Windows.Forms.ComboBox
        Me.cmbBgMth = New System.Windows.Forms.ComboBox
        Me.cmbBgYr = New System.Windows.Forms.ComboBox
        Me.lblBgMth = New System.Windows.Forms.Label
        Me.txtBgAmt = New System.Windows.Forms.TextBox
        Me.lblBgAmt = New System.Windows.Forms.Label
        Me.lblBgYr = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.pnlABg = New System.Windows.Forms.Panel
        Me.lblPnlABg = New System.Windows.Forms.Label
        Me.pnlABg1 = New System.Windows.Forms.Panel
        Me.btnPnlABg = New System.Windows.Forms.Button
        Me.txtABg = New System.Windows.Forms.TextBox
        Me.lblAbgAmt = New System.Windows.Forms.Label
        Me.lblPnlBgAcc = New System.Windows.Forms.Label
        Me.btnABg = New System.Windows.Forms.Button
        Me.lstABg = New System.Windows.Forms.ListView
        Me.mnuContextABg = New System.Windows.Forms.ContextMenu
        Me.mnuContextABgUpd = New System.Windows.Forms.MenuItem
        Me.cmbABgYr = New System.Windows.Forms.ComboBox
        Me.cmbABgMn = New System.Windows.Forms.ComboBox
        Me.lblAutoBgYr = New System.Windows.Forms.Label
        Me.lblAutoBgMn = New System.Windows.Forms.Label
        Me.lblAutoBg = New System.Windows.Forms.Label
        Me.pnlViewBudget = New System.Windows.Forms.Panel
        Me.lblBSav = New System.Windows.Forms.Label
        Me.lblBExp = New System.Windows.Forms.Label
        Me.lblBInc = New System.Windows.Forms.Label
        Me.lblBudgetSav = New System.Windows.Forms.Label
        Me.lblBudgetExp = New System.Windows.Forms.Label
        Me.lblBudgetInc = New System.Windows.Forms.Label
        Me.lstBg = New System.Windows.Forms.ListView
        Me.mnuContextBg = New System.Windows.Forms.ContextMenu
        Me.mnuContextBgAdd = New System.Windows.Forms.MenuItem
        Me.mnuContextBgUpdate = New System.Windows.Forms.MenuItem
        Me.mnuContextBgDelete = New System.Windows.Forms.MenuItem
        Me.btnBgView = New System.Windows.Forms.Button
        Me.cmbViewBgYr = New System.Windows.Forms.ComboBox
        Me.lblViewBgYr = New System.Windows.Forms.Label
        Me.cmbViewBgMn = New System.Windows.Forms.ComboBox
        Me.lblViewBgMn = New System.Windows.Forms.Label
        Me.lblEditBudget = New System.Windows.Forms.Label
        Me.pnlCalcTip = New System.Windows.Forms.Panel
        Me.lblTotEachPay = New System.Windows.Forms.Label
        Me.lblTotAmtPay = New System.Windows.Forms.Label
        Me.lblTotTipAmt = New System.Windows.Forms.Label
        Me.btnTip = New System.Windows.Forms.Button
        Me.numPpl = New System.Windows.Forms.NumericUpDown
        Me.numTip = New System.Windows.Forms.NumericUpDown
        Me.rdTip2 = New System.Windows.Forms.RadioButton
        Me.rdTip1 = New System.Windows.Forms.RadioButton
        Me.txtBillAmt = New System.Windows.Forms.TextBox
        Me.lblEachPay = New System.Windows.Forms.Label
        Me.lblAmtPay = New System.Windows.Forms.Label
        Me.lblTipAmt = New System.Windows.Forms.Label
        Me.lblPpl = New System.Windows.Forms.Label
        Me.lblTip = New System.Windows.Forms.Label
        Me.lblBillAmt = New System.Windows.Forms.Label
        Me.lblCalcTip = New System.Windows.Forms.Label
        Me.pnlMainScr = New System.Windows.Forms.Panel
        Me.pcthelp = New System.Windows.Forms.PictureBox
        Me.pctcalc = New System.Windows.Forms.PictureBox
        Me.pctbackup = New System.Windows.Forms.PictureBox
        Me.pctbudget = New System.Windows.Forms.PictureBox
        Me.pctcurrency = New System.Windows.Forms.PictureBox
        Me.pctsummary = New System.Windows.Forms.PictureBox
        Me.pctreport = New System.Windows.Forms.PictureBox
        Me.pctexpense = New System.Windows.Forms.PictureBox
        Me.pctincome = New System.Windows.Forms.PictureBox
        Me.pctbxMain = New System.Windows.Forms.PictureBox
        Me.pnlRegister = New System.Windows.Forms.Panel
        Me.btnRegister = New System.Windows.Forms.Button
        Me.txtLicence = New System.Windows.Forms.TextBox
        Me.lblLicenceKey = New System.Windows.Forms.Label
        Me.lblRegisterMsg = New System.Windows.Forms.Label
        Me.lblIMEINo = New System.Windows.Forms.Label
        Me.lblDeviceId = New System.Windows.Forms.Label
        Me.lblRegisterStatus = New System.Windows.Forms.Label
        Me.lblRegister = New System.Windows.Forms.Label
        Me.pnlBackup = New System.Windows.Forms.Panel
        Me.rdbckall = New System.Windows.Forms.RadioButton
        Me.rdbckallac = New System.Windows.Forms.RadioButton
        Me.rdbkp = New System.Windows.Forms.RadioButton
        Me.lblRstBkStat = New System.Windows.Forms.Label
        Me.PgBar = New System.Windows.Forms.ProgressBar
        Me.btnRestore = New System.Windows.Forms.Button
        Me.lblRstBck = New System.Windows.Forms.Label
        Me.lblRestore = New System.Windows.Forms.Label
        Me.btnBackup = New System.Windows.Forms.Button
        Me.lblBckTxt = New System.Windows.Forms.Label
        Me.lblBackup = New System.Windows.Forms.Label
        Me.lblResBck = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlLoginSetup = New System.Windows.Forms.Panel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnLoginSetup = New System.Windows.Forms.Button
        Me.txtAns = New System.Windows.Forms.TextBox
        Me.txtQues = New System.Windows.Forms.TextBox
        Me.txtCPass = New System.Windows.Forms.TextBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.lblAnswer = New System.Windows.Forms.Label
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblcpassword = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.chkLogin = New System.Windows.Forms.CheckBox
        Me.lblLoginSetup = New System.Windows.Forms.Label
        Me.pnlLogin = New System.Windows.Forms.Panel
        Me.pnlFPass1 = New System.Windows.Forms.Panel
        Me.lblForgotPass = New System.Windows.Forms.Label
        Me.pnlFPass2 = New System.Windows.Forms.Panel
        Me.lblFPAns = New System.Windows.Forms.Label
        Me.btnFPReset = New System.Windows.Forms.Button
        Me.btnFPSubmit = New System.Windows.Forms.Button
        Me.txtFPAns = New System.Windows.Forms.TextBox
        Me.lblFPQues = New System.Windows.Forms.Label
        Me.lblFPTxt = New System.Windows.Forms.Label
        Me.btnLogin = New System.Windows.Forms.Button
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lnkFPass = New System.Windows.Forms.LinkLabel
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnlBalSheet = New System.Windows.Forms.Panel
        Me.btnBalSht = New System.Windows.Forms.Button
        Me.wbBalSheet = New System.Windows.Forms.WebBrowser
        Me.lblBalSht = New System.Windows.Forms.Label
        Me.prgsBalSht = New System.Windows.Forms.ProgressBar
        Me.lblBalSheet = New System.Windows.Forms.Label
        Me.SaveFileBalSht = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileMthRpt = New System.Windows.Forms.SaveFileDialog
        Me.pnlYear = New System.Windows.Forms.Panel
        Me.btnSavRpt = New System.Windows.Forms.Button
        Me.lblPrgsYr = New System.Windows.Forms.Label
        Me.prgsYrRpt = New System.Windows.Forms.ProgressBar
        Me.wbYear = New System.Windows.Forms.WebBrowser
        Me.btnYrRpt = New System.Windows.Forms.Button
        Me.CmbYrRpt = New System.Windows.Forms.ComboBox
        Me.lblSelYr = New System.Windows.Forms.Label
        Me.lblYrRpt = New System.Windows.Forms.Label
        Me.SaveFileYrRpt = New System.Windows.Forms.SaveFileDialog
        Me.pnlSubAccount = New System.Windows.Forms.Panel
        Me.pnlSubAcc = New System.Windows.Forms.Panel
        Me.lblModSubAcc = New System.Windows.Forms.Label
        Me.pnlSubAcc1 = New System.Windows.Forms.Panel
        Me.btnCnSubAcc = New System.Windows.Forms.Button
        Me.btnReSubAcc = New System.Windows.Forms.Button
        Me.txtReSubAcc = New System.Windows.Forms.TextBox
        Me.lblReSubAcc = New System.Windows.Forms.Label
        Me.btnSubAcc = New System.Windows.Forms.Button
        Me.lblSAcc = New System.Windows.Forms.Label
        Me.lstSubAcc = New System.Windows.Forms.ListView
        Me.mnuContextSubAcc = New System.Windows.Forms.ContextMenu
        Me.mnuContextSubAccUpd = New System.Windows.Forms.MenuItem
        Me.mnuContextSubAccDel = New System.Windows.Forms.MenuItem
        Me.txtSubAcc = New System.Windows.Forms.TextBox
        Me.lblSubAccName = New System.Windows.Forms.Label
        Me.lblAddSubAccMsg = New System.Windows.Forms.Label
        Me.lblSubAcc = New System.Windows.Forms.Label
        Me.CmbSelSubAcc = New System.Windows.Forms.ComboBox
        Me.lblAddSubAcc = New System.Windows.Forms.Label
        Me.pnlYrGraph = New System.Windows.Forms.Panel
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.wbYrGrp = New System.Windows.Forms.WebBrowser
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.pctYrGrp = New System.Windows.Forms.PictureBox
        Me.prgsYrGrp = New System.Windows.Forms.ProgressBar
        Me.btnGrpYr = New System.Windows.Forms.Button
        Me.cmbYrGrp = New System.Windows.Forms.ComboBox
        Me.lblYrGraph = New System.Windows.Forms.Label
        Me.lblYrGrp = New System.Windows.Forms.Label
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.rdCurrency1 = New System.Windows.Forms.RadioButton
        Me.rdCurrency2 = New System.Windows.Forms.RadioButton
        Me.lblOR = New System.Windows.Forms.Label
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.bntCurrency = New System.Windows.Forms.Button
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.pnlCurrency = New System.Windows.Forms.Panel
        Me.pnlVerify = New System.Windows.Forms.Panel
        Me.lblVerifyNotes = New System.Windows.Forms.Label
        Me.btnVerify = New System.Windows.Forms.Button
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.lblLicense = New System.Windows.Forms.Label
        Me.lblVerCD = New System.Windows.Forms.Label
        Me.lblVerCode = New System.Windows.Forms.Label
        Me.lblDID = New System.Windows.Forms.Label
        Me.lblDevId = New System.Windows.Forms.Label
        Me.lblVerify = New System.Windows.Forms.Label
        Me.SaveFileTransactions = New System.Windows.Forms.SaveFileDialog
        Me.pnlAbout.SuspendLayout()
        Me.pnlAddAccount.SuspendLayout()
        Me.pnlModAc.SuspendLayout()
        Me.pnlEditAc.SuspendLayout()
        Me.pnlViewAll.SuspendLayout()
        Me.pnlContra.SuspendLayout()
        Me.pnlRPVoucher.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlInput1.SuspendLayout()
        Me.pnlAccount.SuspendLayout()
        Me.pnlMonth.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlGroup.SuspendLayout()
        Me.pnlNewBudget.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.pnlABg.SuspendLayout()
        Me.pnlABg1.SuspendLayout()
        Me.pnlViewBudget.SuspendLayout()
        Me.pnlCalcTip.SuspendLayout()
        Me.pnlMainScr.SuspendLayout()
        Me.pnlRegister.SuspendLayout()
        Me.pnlBackup.SuspendLayout()
        Me.pnlLoginSetup.SuspendLayout()
        Me.pnlLogin.SuspendLayout()
        Me.pnlFPass1.SuspendLayout()
        Me.pnlFPass2.SuspendLayout()
        Me.pnlBalSheet.SuspendLayout()
        Me.pnlYear.SuspendLayout()
        Me.pnlSubAccount.SuspendLayout()
        Me.pnlSubAcc.SuspendLayout()
        Me.pnlSubAcc1.SuspendLayout()
        Me.pnlYrGraph.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.pnlCurrency.SuspendLayout()
        Me.pnlVerify.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.Add(Me.mnuVoucher)
        Me.mnuMain.MenuItems.Add(Me.mnuReports)
        Me.mnuMain.MenuItems.Add(Me.mnuManage)
        Me.mnuMain.MenuItems.Add(Me.MnuExit)
        '
        'mnuVoucher
        '
        Me.mnuVoucher.MenuItems.Add(Me.mnuContra)
        Me.mnuVoucher.MenuItems.Add(Me.mnuRecipt)
        Me.mnuVoucher.MenuItems.Add(Me.mnuPayment)
        Me.mnuVoucher.Text = "Voucher"
        '
        'mnuContra
        '
        Me.mnuContra.Text = "Contra Voucher..."
        '
        'mnuRecipt
        '
        Me.mnuRecipt.Text = "Recipt Voucher..."
        '
        'mnuPayment
        '
        Me.mnuPayment.Text = "Payment Voucher..."
        '
        'mnuReports
        '
        Me.mnuReports.MenuItems.Add(Me.mnuBalSheet)
        Me.mnuReports.MenuItems.Add(Me.mnuGraphYr)
        Me.mnuReports.MenuItems.Add(Me.mnuReportYear)
        Me.mnuReports.MenuItems.Add(Me.mnuReportMnth)
        Me.mnuReports.MenuItems.Add(Me.MenuItem3)
        Me.mnuReports.MenuItems.Add(Me.mnuReportGrp)
        Me.mnuReports.MenuItems.Add(Me.mnuReportAcc)
        Me.mnuReports.Text = "Report"
        '
        'mnuBalSheet
        '
        Me.mnuBalSheet.Text = "Trial Balance..."
        '
        'mnuGraphYr
        '
        Me.mnuGraphYr.Text = "Year Summary..."
        '
        'mnuReportYear
        '
        Me.mnuReportYear.Text = "Yearly..."
        '
        'mnuReportMnth
        '
        Me.mnuReportMnth.Text = "Monthly..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuReportGrp
        '
        Me.mnuReportGrp.Text = "Groupwise..."
        '
        'mnuReportAcc
        '
        Me.mnuReportAcc.Text = "Accountwise..."
        '
        'mnuManage
        '
        Me.mnuManage.MenuItems.Add(Me.mnuAccount)
        Me.mnuManage.MenuItems.Add(Me.mnuView)
        Me.mnuManage.MenuItems.Add(Me.mnuSubAccount)
        Me.mnuManage.MenuItems.Add(Me.mnuModAc)
        Me.mnuManage.MenuItems.Add(Me.MenuItem1)
        Me.mnuManage.MenuItems.Add(Me.mnuBudgetNew)
        Me.mnuManage.MenuItems.Add(Me.mnuBudgetView)
        Me.mnuManage.MenuItems.Add(Me.MenuItem2)
        Me.mnuManage.MenuItems.Add(Me.mnuSettings)
        Me.mnuManage.MenuItems.Add(Me.mnuRegister)
        Me.mnuManage.MenuItems.Add(Me.mnuHelp)
        Me.mnuManage.MenuItems.Add(Me.mnuAbout)
        Me.mnuManage.Text = "Setup"
        '
        'mnuAccount
        '
        Me.mnuAccount.Text = "Create Account..."
        '
        'mnuView
        '
        Me.mnuView.Text = "View Accounts..."
        '
        'mnuSubAccount
        '
        Me.mnuSubAccount.Text = "Create/Edit Sub Account..."
        '
        'mnuModAc
        '
        Me.mnuModAc.Text = "Edit/Delete Accounts..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'mnuBudgetNew
        '
        Me.mnuBudgetNew.Text = "New Budget..."
        '
        'mnuBudgetView
        '
        Me.mnuBudgetView.Text = "View/Edit Budget..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuSettings
        '
        Me.mnuSettings.MenuItems.Add(Me.mnuRestore)
        Me.mnuSettings.MenuItems.Add(Me.mnuLogin)
        Me.mnuSettings.MenuItems.Add(Me.mnuCalcTip)
        Me.mnuSettings.MenuItems.Add(Me.mnuMainScr)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuRestore
        '
        Me.mnuRestore.Text = "Restore/Backup..."
        '
        'mnuLogin
        '
        Me.mnuLogin.Text = "Enable Login..."
        '
        'mnuCalcTip
        '
        Me.mnuCalcTip.Text = "Tip Calculator..."
        '
        'mnuMainScr
        '
        Me.mnuMainScr.Text = "Main Screen..."
        '
        'mnuRegister
        '
        Me.mnuRegister.Text = "Register..."
        '
        'mnuHelp
        '
        Me.mnuHelp.Text = "Help..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Text = "About..."
        '
        'MnuExit
        '
        Me.MnuExit.Text = "Exit"
        '
        'pnlAbout
        '
        Me.pnlAbout.BackColor = System.Drawing.Color.White
        Me.pnlAbout.Controls.Add(Me.pctBoxAbout)
        Me.pnlAbout.Location = New System.Drawing.Point(0, 0)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(240, 268)
        Me.pnlAbout.Visible = False
        '
        'pctBoxAbout
        '
        Me.pctBoxAbout.Image = CType(resources.GetObject("pctBoxAbout.Image"), System.Drawing.Image)
        Me.pctBoxAbout.Location = New System.Drawing.Point(12, 15)
        Me.pctBoxAbout.Name = "pctBoxAbout"
        Me.pctBoxAbout.Size = New System.Drawing.Size(215, 240)
        '
        'pnlAddAccount
        '
        Me.pnlAddAccount.AutoScroll = True
        Me.pnlAddAccount.Controls.Add(Me.lbltxt2)
        Me.pnlAddAccount.Controls.Add(Me.lbltxt1)
        Me.pnlAddAccount.Controls.Add(Me.cmbRecAc)
        Me.pnlAddAccount.Controls.Add(Me.lblRecAc)
        Me.pnlAddAccount.Controls.Add(Me.lblObal)
        Me.pnlAddAccount.Controls.Add(Me.txtObal)
        Me.pnlAddAccount.Controls.Add(Me.btnAddAc)
        Me.pnlAddAccount.Controls.Add(Me.txtAddAc)
        Me.pnlAddAccount.Controls.Add(Me.lblEntAc)
        Me.pnlAddAccount.Controls.Add(Me.cmbAddAc)
        Me.pnlAddAccount.Controls.Add(Me.lblSelGrp)
        Me.pnlAddAccount.Controls.Add(Me.lblAddAc)
        Me.pnlAddAccount.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddAccount.Name = "pnlAddAccount"
        Me.pnlAddAccount.Size = New System.Drawing.Size(240, 253)
        Me.pnlAddAccount.Visible = False
        '
        'lbltxt2
        '
        Me.lbltxt2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbltxt2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lbltxt2.Location = New System.Drawing.Point(3, 122)
        Me.lbltxt2.Name = "lbltxt2"
        Me.lbltxt2.Size = New System.Drawing.Size(58, 20)
        Me.lbltxt2.Text = "specified)"
        '
        'lbltxt1
        '
        Me.lbltxt1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbltxt1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lbltxt1.Location = New System.Drawing.Point(2, 109)
        Me.lbltxt1.Name = "lbltxt1"
        Me.lbltxt1.Size = New System.Drawing.Size(124, 17)
        Me.lbltxt1.Text = "(If Opening Balance is"
        '
        'cmbRecAc
        '
        Me.cmbRecAc.Location = New System.Drawing.Point(132, 93)
        Me.cmbRecAc.Name = "cmbRecAc"
        Me.cmbRecAc.Size = New System.Drawing.Size(100, 22)
        Me.cmbRecAc.TabIndex = 14
        Me.cmbRecAc.Visible = False
        '
        'lblRecAc
        '
        Me.lblRecAc.Location = New System.Drawing.Point(2, 96)
        Me.lblRecAc.Name = "lblRecAc"
        Me.lblRecAc.Size = New System.Drawing.Size(125, 20)
        Me.lblRecAc.Text = "Received in Account*:"
        Me.lblRecAc.Visible = False
        '
        'lblObal
        '
        Me.lblObal.Location = New System.Drawing.Point(23, 73)
        Me.lblObal.Name = "lblObal"
        Me.lblObal.Size = New System.Drawing.Size(108, 20)
        Me.lblObal.Text = "Opening Balance*:"
        '
        'txtObal
        '
        Me.txtObal.Location = New System.Drawing.Point(132, 71)
        Me.txtObal.MaxLength = 20
        Me.txtObal.Name = "txtObal"
        Me.txtObal.Size = New System.Drawing.Size(100, 21)
        Me.txtObal.TabIndex = 9
        '
        'btnAddAc
        '
        Me.btnAddAc.Location = New System.Drawing.Point(132, 114)
        Me.btnAddAc.Name = "btnAddAc"
        Me.btnAddAc.Size = New System.Drawing.Size(72, 20)
        Me.btnAddAc.TabIndex = 5
        Me.btnAddAc.Text = "Submit"
        '
        'txtAddAc
        '
        Me.txtAddAc.Location = New System.Drawing.Point(132, 49)
        Me.txtAddAc.MaxLength = 50
        Me.txtAddAc.Name = "txtAddAc"
        Me.txtAddAc.Size = New System.Drawing.Size(100, 21)
        Me.txtAddAc.TabIndex = 4
        '
        'lblEntAc
        '
        Me.lblEntAc.Location = New System.Drawing.Point(3, 51)
        Me.lblEntAc.Name = "lblEntAc"
        Me.lblEntAc.Size = New System.Drawing.Size(126, 20)
        Me.lblEntAc.Text = "Enter Account Name :"
        '
        'cmbAddAc
        '
        Me.cmbAddAc.Location = New System.Drawing.Point(132, 28)
        Me.cmbAddAc.Name = "cmbAddAc"
        Me.cmbAddAc.Size = New System.Drawing.Size(100, 22)
        Me.cmbAddAc.TabIndex = 2
        '
        'lblSelGrp
        '
        Me.lblSelGrp.Location = New System.Drawing.Point(47, 31)
        Me.lblSelGrp.Name = "lblSelGrp"
        Me.lblSelGrp.Size = New System.Drawing.Size(83, 20)
        Me.lblSelGrp.Text = "Select Group :"
        '
        'lblAddAc
        '
        Me.lblAddAc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddAc.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAddAc.Location = New System.Drawing.Point(4, 4)
        Me.lblAddAc.Name = "lblAddAc"
        Me.lblAddAc.Size = New System.Drawing.Size(77, 20)
        Me.lblAddAc.Text = "Add Account"
        '
        'pnlModAc
        '
        Me.pnlModAc.AutoScroll = True
        Me.pnlModAc.Controls.Add(Me.bntDelete)
        Me.pnlModAc.Controls.Add(Me.lblSelG1)
        Me.pnlModAc.Controls.Add(Me.pnlEditAc)
        Me.pnlModAc.Controls.Add(Me.cmbModAc)
        Me.pnlModAc.Controls.Add(Me.lblSelAc)
        Me.pnlModAc.Controls.Add(Me.lblModAc)
        Me.pnlModAc.Location = New System.Drawing.Point(0, 0)
        Me.pnlModAc.Name = "pnlModAc"
        Me.pnlModAc.Size = New System.Drawing.Size(240, 268)
        Me.pnlModAc.Visible = False
        '
        'bntDelete
        '
        Me.bntDelete.Location = New System.Drawing.Point(155, 74)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(72, 22)
        Me.bntDelete.TabIndex = 6
        Me.bntDelete.Text = "Delete"
        Me.bntDelete.Visible = False
        '
        'lblSelG1
        '
        Me.lblSelG1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblSelG1.ForeColor = System.Drawing.Color.Purple
        Me.lblSelG1.Location = New System.Drawing.Point(5, 43)
        Me.lblSelG1.Name = "lblSelG1"
        Me.lblSelG1.Size = New System.Drawing.Size(226, 26)
        Me.lblSelG1.Text = "Dropdown box below will be empty if there is no user created Account."
        '
        'pnlEditAc
        '
        Me.pnlEditAc.Controls.Add(Me.txtEditAmt)
        Me.pnlEditAc.Controls.Add(Me.lblReEntAmt)
        Me.pnlEditAc.Controls.Add(Me.btnEditAc)
        Me.pnlEditAc.Controls.Add(Me.txtEditAc)
        Me.pnlEditAc.Controls.Add(Me.lblReEnt)
        Me.pnlEditAc.Location = New System.Drawing.Point(0, 100)
        Me.pnlEditAc.Name = "pnlEditAc"
        Me.pnlEditAc.Size = New System.Drawing.Size(240, 94)
        Me.pnlEditAc.Visible = False
        '
        'txtEditAmt
        '
        Me.txtEditAmt.Location = New System.Drawing.Point(4, 66)
        Me.txtEditAmt.Name = "txtEditAmt"
        Me.txtEditAmt.Size = New System.Drawing.Size(144, 21)
        Me.txtEditAmt.TabIndex = 5
        Me.txtEditAmt.Visible = False
        '
        'lblReEntAmt
        '
        Me.lblReEntAmt.Location = New System.Drawing.Point(3, 48)
        Me.lblReEntAmt.Name = "lblReEntAmt"
        Me.lblReEntAmt.Size = New System.Drawing.Size(161, 20)
        Me.lblReEntAmt.Text = "Re Enter Opening Balance"
        Me.lblReEntAmt.Visible = False
        '
        'btnEditAc
        '
        Me.btnEditAc.Location = New System.Drawing.Point(154, 24)
        Me.btnEditAc.Name = "btnEditAc"
        Me.btnEditAc.Size = New System.Drawing.Size(72, 21)
        Me.btnEditAc.TabIndex = 2
        Me.btnEditAc.Text = "Modify"
        '
        'txtEditAc
        '
        Me.txtEditAc.Location = New System.Drawing.Point(4, 24)
        Me.txtEditAc.MaxLength = 50
        Me.txtEditAc.Name = "txtEditAc"
        Me.txtEditAc.Size = New System.Drawing.Size(144, 21)
        Me.txtEditAc.TabIndex = 1
        '
        'lblReEnt
        '
        Me.lblReEnt.Location = New System.Drawing.Point(2, 5)
        Me.lblReEnt.Name = "lblReEnt"
        Me.lblReEnt.Size = New System.Drawing.Size(146, 20)
        Me.lblReEnt.Text = "Re Enter Account Name"
        '
        'cmbModAc
        '
        Me.cmbModAc.Location = New System.Drawing.Point(4, 74)
        Me.cmbModAc.Name = "cmbModAc"
        Me.cmbModAc.Size = New System.Drawing.Size(145, 22)
        Me.cmbModAc.TabIndex = 2
        '
        'lblSelAc
        '
        Me.lblSelAc.Location = New System.Drawing.Point(4, 24)
        Me.lblSelAc.Name = "lblSelAc"
        Me.lblSelAc.Size = New System.Drawing.Size(161, 20)
        Me.lblSelAc.Text = "Select Account to Modify :"
        '
        'lblModAc
        '
        Me.lblModAc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblModAc.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblModAc.Location = New System.Drawing.Point(4, 4)
        Me.lblModAc.Name = "lblModAc"
        Me.lblModAc.Size = New System.Drawing.Size(100, 20)
        Me.lblModAc.Text = "Modify Account"
        '
        'pnlViewAll
        '
        Me.pnlViewAll.AutoScroll = True
        Me.pnlViewAll.Controls.Add(Me.TreeView1)
        Me.pnlViewAll.Controls.Add(Me.lblView)
        Me.pnlViewAll.Location = New System.Drawing.Point(0, 0)
        Me.pnlViewAll.Name = "pnlViewAll"
        Me.pnlViewAll.Size = New System.Drawing.Size(240, 268)
        Me.pnlViewAll.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(2, 26)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(236, 240)
        Me.TreeView1.TabIndex = 1
        '
        'lblView
        '
        Me.lblView.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblView.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblView.Location = New System.Drawing.Point(4, 4)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(86, 20)
        Me.lblView.Text = "View Accounts"
        '
        'pnlContra
        '
        Me.pnlContra.AutoScroll = True
        Me.pnlContra.Controls.Add(Me.lblCBal1)
        Me.pnlContra.Controls.Add(Me.lblCBal)
        Me.pnlContra.Controls.Add(Me.btnAddContra)
        Me.pnlContra.Controls.Add(Me.cmbCTA)
        Me.pnlContra.Controls.Add(Me.cmbCFA)
        Me.pnlContra.Controls.Add(Me.txtCAmt)
        Me.pnlContra.Controls.Add(Me.CDtPicker)
        Me.pnlContra.Controls.Add(Me.lblCTA)
        Me.pnlContra.Controls.Add(Me.lblCFA)
        Me.pnlContra.Controls.Add(Me.lblCF)
        Me.pnlContra.Controls.Add(Me.lblCAmt)
        Me.pnlContra.Controls.Add(Me.lblCdate)
        Me.pnlContra.Controls.Add(Me.lblContra)
        Me.pnlContra.Location = New System.Drawing.Point(0, 0)
        Me.pnlContra.Name = "pnlContra"
        Me.pnlContra.Size = New System.Drawing.Size(240, 268)
        Me.pnlContra.Visible = False
        '
        'lblCBal1
        '
        Me.lblCBal1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblCBal1.Location = New System.Drawing.Point(115, 129)
        Me.lblCBal1.Name = "lblCBal1"
        Me.lblCBal1.Size = New System.Drawing.Size(100, 11)
        Me.lblCBal1.Visible = False
        '
        'lblCBal
        '
        Me.lblCBal.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblCBal.Location = New System.Drawing.Point(32, 129)
        Me.lblCBal.Name = "lblCBal"
        Me.lblCBal.Size = New System.Drawing.Size(80, 13)
        Me.lblCBal.Text = "Available Balance :"
        Me.lblCBal.Visible = False
        '
        'btnAddContra
        '
        Me.btnAddContra.Location = New System.Drawing.Point(117, 171)
        Me.btnAddContra.Name = "btnAddContra"
        Me.btnAddContra.Size = New System.Drawing.Size(72, 20)
        Me.btnAddContra.TabIndex = 10
        Me.btnAddContra.Text = "Submit"
        '
        'cmbCTA
        '
        Me.cmbCTA.Location = New System.Drawing.Point(117, 143)
        Me.cmbCTA.Name = "cmbCTA"
        Me.cmbCTA.Size = New System.Drawing.Size(100, 22)
        Me.cmbCTA.TabIndex = 9
        '
        'cmbCFA
        '
        Me.cmbCFA.Location = New System.Drawing.Point(117, 105)
        Me.cmbCFA.Name = "cmbCFA"
        Me.cmbCFA.Size = New System.Drawing.Size(100, 22)
        Me.cmbCFA.TabIndex = 8
        '
        'txtCAmt
        '
        Me.txtCAmt.Location = New System.Drawing.Point(117, 59)
        Me.txtCAmt.MaxLength = 20
        Me.txtCAmt.Name = "txtCAmt"
        Me.txtCAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtCAmt.TabIndex = 7
        '
        'CDtPicker
        '
        Me.CDtPicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.CDtPicker.Location = New System.Drawing.Point(117, 28)
        Me.CDtPicker.Name = "CDtPicker"
        Me.CDtPicker.Size = New System.Drawing.Size(100, 22)
        Me.CDtPicker.TabIndex = 6
        Me.CDtPicker.Value = New Date(2009, 1, 30, 0, 0, 0, 0)
        '
        'lblCTA
        '
        Me.lblCTA.Location = New System.Drawing.Point(34, 144)
        Me.lblCTA.Name = "lblCTA"
        Me.lblCTA.Size = New System.Drawing.Size(78, 20)
        Me.lblCTA.Text = "To Account :"
        '
        'lblCFA
        '
        Me.lblCFA.Location = New System.Drawing.Point(22, 107)
        Me.lblCFA.Name = "lblCFA"
        Me.lblCFA.Size = New System.Drawing.Size(92, 20)
        Me.lblCFA.Text = "From Account :"
        '
        'lblCF
        '
        Me.lblCF.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCF.Location = New System.Drawing.Point(45, 84)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(157, 20)
        Me.lblCF.Text = "Specify Funds Transferred"
        '
        'lblCAmt
        '
        Me.lblCAmt.Location = New System.Drawing.Point(54, 60)
        Me.lblCAmt.Name = "lblCAmt"
        Me.lblCAmt.Size = New System.Drawing.Size(58, 20)
        Me.lblCAmt.Text = "Amount :"
        '
        'lblCdate
        '
        Me.lblCdate.Location = New System.Drawing.Point(72, 29)
        Me.lblCdate.Name = "lblCdate"
        Me.lblCdate.Size = New System.Drawing.Size(40, 20)
        Me.lblCdate.Text = "Date :"
        '
        'lblContra
        '
        Me.lblContra.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblContra.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblContra.Location = New System.Drawing.Point(4, 4)
        Me.lblContra.Name = "lblContra"
        Me.lblContra.Size = New System.Drawing.Size(209, 20)
        Me.lblContra.Text = "Contra Voucher/Fund Transfer Form"
        '
        'pnlRPVoucher
        '
        Me.pnlRPVoucher.AutoScroll = True
        Me.pnlRPVoucher.Controls.Add(Me.pnlInput)
        Me.pnlRPVoucher.Controls.Add(Me.lblPRBal)
        Me.pnlRPVoucher.Controls.Add(Me.bntPRVoucher)
        Me.pnlRPVoucher.Controls.Add(Me.txtMemo)
        Me.pnlRPVoucher.Controls.Add(Me.CMBRPTA)
        Me.pnlRPVoucher.Controls.Add(Me.CMBRPFA)
        Me.pnlRPVoucher.Controls.Add(Me.txtRPAmt)
        Me.pnlRPVoucher.Controls.Add(Me.RPDtpicker)
        Me.pnlRPVoucher.Controls.Add(Me.lblMemo)
        Me.pnlRPVoucher.Controls.Add(Me.lblTAcc)
        Me.pnlRPVoucher.Controls.Add(Me.lblFrAc)
        Me.pnlRPVoucher.Controls.Add(Me.lblRPV)
        Me.pnlRPVoucher.Controls.Add(Me.lblAmt)
        Me.pnlRPVoucher.Controls.Add(Me.lblVdate)
        Me.pnlRPVoucher.Controls.Add(Me.lblVheading)
        Me.pnlRPVoucher.Controls.Add(Me.lblPRBal1)
        Me.pnlRPVoucher.Location = New System.Drawing.Point(0, 0)
        Me.pnlRPVoucher.Name = "pnlRPVoucher"
        Me.pnlRPVoucher.Size = New System.Drawing.Size(240, 268)
        Me.pnlRPVoucher.Visible = False
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.CadetBlue
        Me.pnlInput.Controls.Add(Me.lblCalc)
        Me.pnlInput.Controls.Add(Me.btn9)
        Me.pnlInput.Controls.Add(Me.btn8)
        Me.pnlInput.Controls.Add(Me.btn6)
        Me.pnlInput.Controls.Add(Me.btn5)
        Me.pnlInput.Controls.Add(Me.btnOK)
        Me.pnlInput.Controls.Add(Me.btn7)
        Me.pnlInput.Controls.Add(Me.btn4)
        Me.pnlInput.Controls.Add(Me.btn3)
        Me.pnlInput.Controls.Add(Me.btn2)
        Me.pnlInput.Controls.Add(Me.btn1)
        Me.pnlInput.Controls.Add(Me.pnlInput1)
        Me.pnlInput.Location = New System.Drawing.Point(97, 74)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(129, 145)
        Me.pnlInput.Visible = False
        '
        'lblCalc
        '
        Me.lblCalc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCalc.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblCalc.Location = New System.Drawing.Point(4, 5)
        Me.lblCalc.Name = "lblCalc"
        Me.lblCalc.Size = New System.Drawing.Size(60, 15)
        Me.lblCalc.Text = "Calculator"
        '
        'btn9
        '
        Me.btn9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn9.Location = New System.Drawing.Point(66, 86)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(28, 26)
        Me.btn9.TabIndex = 9
        Me.btn9.Text = "9"
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn8.Location = New System.Drawing.Point(35, 86)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(28, 26)
        Me.btn8.TabIndex = 8
        Me.btn8.Text = "8"
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn6.Location = New System.Drawing.Point(66, 57)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(28, 26)
        Me.btn6.TabIndex = 6
        Me.btn6.Text = "6"
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn5.Location = New System.Drawing.Point(35, 57)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(28, 26)
        Me.btn5.TabIndex = 4
        Me.btn5.Text = "5"
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Location = New System.Drawing.Point(105, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(20, 18)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn7.Location = New System.Drawing.Point(4, 86)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(28, 26)
        Me.btn7.TabIndex = 7
        Me.btn7.Text = "7"
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn4.Location = New System.Drawing.Point(4, 57)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(28, 26)
        Me.btn4.TabIndex = 3
        Me.btn4.Text = "4"
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn3.Location = New System.Drawing.Point(66, 28)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(28, 26)
        Me.btn3.TabIndex = 2
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn2.Location = New System.Drawing.Point(35, 28)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(28, 26)
        Me.btn2.TabIndex = 1
        Me.btn2.Text = "2"
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn1.Location = New System.Drawing.Point(4, 28)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(28, 26)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "1"
        '
        'pnlInput1
        '
        Me.pnlInput1.Controls.Add(Me.btnEqual)
        Me.pnlInput1.Controls.Add(Me.btnC)
        Me.pnlInput1.Controls.Add(Me.btnDivide)
        Me.pnlInput1.Controls.Add(Me.btnMultiply)
        Me.pnlInput1.Controls.Add(Me.btnMinus)
        Me.pnlInput1.Controls.Add(Me.btnPlus)
        Me.pnlInput1.Controls.Add(Me.btn0)
        Me.pnlInput1.Location = New System.Drawing.Point(1, 24)
        Me.pnlInput1.Name = "pnlInput1"
        Me.pnlInput1.Size = New System.Drawing.Size(127, 120)
        '
        'btnEqual
        '
        Me.btnEqual.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnEqual.Location = New System.Drawing.Point(65, 91)
        Me.btnEqual.Name = "btnEqual"
        Me.btnEqual.Size = New System.Drawing.Size(28, 26)
        Me.btnEqual.TabIndex = 28
        Me.btnEqual.Text = "="
        '
        'btnC
        '
        Me.btnC.Location = New System.Drawing.Point(3, 91)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(28, 26)
        Me.btnC.TabIndex = 12
        Me.btnC.Text = "C"
        '
        'btnDivide
        '
        Me.btnDivide.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnDivide.Location = New System.Drawing.Point(96, 91)
        Me.btnDivide.Name = "btnDivide"
        Me.btnDivide.Size = New System.Drawing.Size(28, 26)
        Me.btnDivide.TabIndex = 15
        Me.btnDivide.Text = "/"
        '
        'btnMultiply
        '
        Me.btnMultiply.Location = New System.Drawing.Point(96, 62)
        Me.btnMultiply.Name = "btnMultiply"
        Me.btnMultiply.Size = New System.Drawing.Size(28, 26)
        Me.btnMultiply.TabIndex = 14
        Me.btnMultiply.Text = "x"
        '
        'btnMinus
        '
        Me.btnMinus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnMinus.Location = New System.Drawing.Point(96, 33)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(28, 26)
        Me.btnMinus.TabIndex = 13
        Me.btnMinus.Text = "-"
        '
        'btnPlus
        '
        Me.btnPlus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnPlus.Location = New System.Drawing.Point(96, 4)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(28, 26)
        Me.btnPlus.TabIndex = 12
        Me.btnPlus.Text = "+"
        '
        'btn0
        '
        Me.btn0.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn0.Location = New System.Drawing.Point(34, 91)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(28, 26)
        Me.btn0.TabIndex = 10
        Me.btn0.Text = "0"
        '
        'lblPRBal
        '
        Me.lblPRBal.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblPRBal.Location = New System.Drawing.Point(24, 116)
        Me.lblPRBal.Name = "lblPRBal"
        Me.lblPRBal.Size = New System.Drawing.Size(82, 12)
        Me.lblPRBal.Text = "Available Balance :"
        Me.lblPRBal.Visible = False
        '
        'bntPRVoucher
        '
        Me.bntPRVoucher.Location = New System.Drawing.Point(109, 192)
        Me.bntPRVoucher.Name = "bntPRVoucher"
        Me.bntPRVoucher.Size = New System.Drawing.Size(72, 25)
        Me.bntPRVoucher.TabIndex = 19
        Me.bntPRVoucher.Text = "Submit"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(109, 152)
        Me.txtMemo.MaxLength = 150
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Size = New System.Drawing.Size(117, 39)
        Me.txtMemo.TabIndex = 18
        '
        'CMBRPTA
        '
        Me.CMBRPTA.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.CMBRPTA.Location = New System.Drawing.Point(109, 129)
        Me.CMBRPTA.Name = "CMBRPTA"
        Me.CMBRPTA.Size = New System.Drawing.Size(117, 25)
        Me.CMBRPTA.TabIndex = 10
        '
        'CMBRPFA
        '
        Me.CMBRPFA.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.CMBRPFA.Location = New System.Drawing.Point(109, 91)
        Me.CMBRPFA.Name = "CMBRPFA"
        Me.CMBRPFA.Size = New System.Drawing.Size(117, 25)
        Me.CMBRPFA.TabIndex = 9
        '
        'txtRPAmt
        '
        Me.txtRPAmt.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtRPAmt.Location = New System.Drawing.Point(109, 48)
        Me.txtRPAmt.MaxLength = 20
        Me.txtRPAmt.Name = "txtRPAmt"
        Me.txtRPAmt.Size = New System.Drawing.Size(117, 24)
        Me.txtRPAmt.TabIndex = 8
        '
        'RPDtpicker
        '
        Me.RPDtpicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.RPDtpicker.Location = New System.Drawing.Point(109, 25)
        Me.RPDtpicker.Name = "RPDtpicker"
        Me.RPDtpicker.Size = New System.Drawing.Size(117, 22)
        Me.RPDtpicker.TabIndex = 7
        Me.RPDtpicker.Value = New Date(2009, 1, 30, 0, 0, 0, 0)
        '
        'lblMemo
        '
        Me.lblMemo.Location = New System.Drawing.Point(59, 164)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(46, 20)
        Me.lblMemo.Text = "Memo :"
        '
        'lblTAcc
        '
        Me.lblTAcc.Location = New System.Drawing.Point(29, 132)
        Me.lblTAcc.Name = "lblTAcc"
        Me.lblTAcc.Size = New System.Drawing.Size(75, 20)
        Me.lblTAcc.Text = "To Account :"
        '
        'lblFrAc
        '
        Me.lblFrAc.Location = New System.Drawing.Point(16, 93)
        Me.lblFrAc.Name = "lblFrAc"
        Me.lblFrAc.Size = New System.Drawing.Size(88, 20)
        Me.lblFrAc.Text = "From Account :"
        '
        'lblRPV
        '
        Me.lblRPV.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblRPV.Location = New System.Drawing.Point(51, 73)
        Me.lblRPV.Name = "lblRPV"
        Me.lblRPV.Size = New System.Drawing.Size(151, 20)
        '
        'lblAmt
        '
        Me.lblAmt.Location = New System.Drawing.Point(49, 50)
        Me.lblAmt.Name = "lblAmt"
        Me.lblAmt.Size = New System.Drawing.Size(55, 20)
        Me.lblAmt.Text = "Amount :"
        '
        'lblVdate
        '
        Me.lblVdate.Location = New System.Drawing.Point(67, 27)
        Me.lblVdate.Name = "lblVdate"
        Me.lblVdate.Size = New System.Drawing.Size(38, 20)
        Me.lblVdate.Text = "Date :"
        '
        'lblVheading
        '
        Me.lblVheading.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblVheading.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblVheading.Location = New System.Drawing.Point(4, 4)
        Me.lblVheading.Name = "lblVheading"
        Me.lblVheading.Size = New System.Drawing.Size(209, 20)
        '
        'lblPRBal1
        '
        Me.lblPRBal1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblPRBal1.Location = New System.Drawing.Point(107, 116)
        Me.lblPRBal1.Name = "lblPRBal1"
        Me.lblPRBal1.Size = New System.Drawing.Size(115, 10)
        Me.lblPRBal1.Visible = False
        '
        'pnlAccount
        '
        Me.pnlAccount.Controls.Add(Me.AccRD3)
        Me.pnlAccount.Controls.Add(Me.lblaccfa)
        Me.pnlAccount.Controls.Add(Me.lblaccf)
        Me.pnlAccount.Controls.Add(Me.AccRD2)
        Me.pnlAccount.Controls.Add(Me.AccRD1)
        Me.pnlAccount.Controls.Add(Me.lblAc)
        Me.pnlAccount.Controls.Add(Me.lblAccTot)
        Me.pnlAccount.Controls.Add(Me.lstAcc)
        Me.pnlAccount.Controls.Add(Me.btnAcc)
        Me.pnlAccount.Controls.Add(Me.dtAcc2)
        Me.pnlAccount.Controls.Add(Me.dtAcc1)
        Me.pnlAccount.Controls.Add(Me.cmbAcc)
        Me.pnlAccount.Controls.Add(Me.lblAccRpt)
        Me.pnlAccount.Location = New System.Drawing.Point(0, 0)
        Me.pnlAccount.Name = "pnlAccount"
        Me.pnlAccount.Size = New System.Drawing.Size(240, 268)
        Me.pnlAccount.Visible = False
        '
        'AccRD3
        '
        Me.AccRD3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.AccRD3.Location = New System.Drawing.Point(198, 24)
        Me.AccRD3.Name = "AccRD3"
        Me.AccRD3.Size = New System.Drawing.Size(35, 20)
        Me.AccRD3.TabIndex = 14
        Me.AccRD3.Text = "All"
        '
        'lblaccfa
        '
        Me.lblaccfa.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblaccfa.Location = New System.Drawing.Point(161, 67)
        Me.lblaccfa.Name = "lblaccfa"
        Me.lblaccfa.Size = New System.Drawing.Size(80, 15)
        '
        'lblaccf
        '
        Me.lblaccf.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblaccf.Location = New System.Drawing.Point(2, 67)
        Me.lblaccf.Name = "lblaccf"
        Me.lblaccf.Size = New System.Drawing.Size(160, 15)
        Me.lblaccf.Text = "Carry forward account balance:"
        Me.lblaccf.Visible = False
        '
        'AccRD2
        '
        Me.AccRD2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.AccRD2.Location = New System.Drawing.Point(99, 24)
        Me.AccRD2.Name = "AccRD2"
        Me.AccRD2.Size = New System.Drawing.Size(96, 20)
        Me.AccRD2.TabIndex = 10
        Me.AccRD2.TabStop = False
        Me.AccRD2.Text = "Between Dates"
        '
        'AccRD1
        '
        Me.AccRD1.Checked = True
        Me.AccRD1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.AccRD1.Location = New System.Drawing.Point(2, 24)
        Me.AccRD1.Name = "AccRD1"
        Me.AccRD1.Size = New System.Drawing.Size(93, 20)
        Me.AccRD1.TabIndex = 9
        Me.AccRD1.Text = "Current Month"
        '
        'lblAc
        '
        Me.lblAc.Font = New System.Drawing.Font("Georgia", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAc.Location = New System.Drawing.Point(158, 250)
        Me.lblAc.Name = "lblAc"
        Me.lblAc.Size = New System.Drawing.Size(82, 20)
        '
        'lblAccTot
        '
        Me.lblAccTot.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccTot.Location = New System.Drawing.Point(3, 250)
        Me.lblAccTot.Name = "lblAccTot"
        Me.lblAccTot.Size = New System.Drawing.Size(149, 20)
        Me.lblAccTot.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAccTot.Visible = False
        '
        'lstAcc
        '
        Me.lstAcc.ContextMenu = Me.mnuContext
        Me.lstAcc.Location = New System.Drawing.Point(3, 82)
        Me.lstAcc.Name = "lstAcc"
        Me.lstAcc.Size = New System.Drawing.Size(235, 166)
        Me.lstAcc.TabIndex = 6
        '
        'mnuContext
        '
        Me.mnuContext.MenuItems.Add(Me.mnuContextUpdate)
        Me.mnuContext.MenuItems.Add(Me.mnuContextDelete)
        Me.mnuContext.MenuItems.Add(Me.mnuContextSave)
        '
        'mnuContextUpdate
        '
        Me.mnuContextUpdate.Text = "Update..."
        '
        'mnuContextDelete
        '
        Me.mnuContextDelete.Text = "Delete"
        '
        'mnuContextSave
        '
        Me.mnuContextSave.Text = "Save Transactions"
        '
        'btnAcc
        '
        Me.btnAcc.Location = New System.Drawing.Point(194, 44)
        Me.btnAcc.Name = "btnAcc"
        Me.btnAcc.Size = New System.Drawing.Size(44, 22)
        Me.btnAcc.TabIndex = 5
        Me.btnAcc.Text = "GO"
        '
        'dtAcc2
        '
        Me.dtAcc2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAcc2.Location = New System.Drawing.Point(99, 44)
        Me.dtAcc2.Name = "dtAcc2"
        Me.dtAcc2.Size = New System.Drawing.Size(89, 22)
        Me.dtAcc2.TabIndex = 4
        Me.dtAcc2.Value = New Date(2009, 1, 29, 0, 0, 0, 0)
        '
        'dtAcc1
        '
        Me.dtAcc1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAcc1.Location = New System.Drawing.Point(3, 44)
        Me.dtAcc1.Name = "dtAcc1"
        Me.dtAcc1.Size = New System.Drawing.Size(90, 22)
        Me.dtAcc1.TabIndex = 3
        Me.dtAcc1.Value = New Date(2009, 1, 29, 0, 0, 0, 0)
        '
        'cmbAcc
        '
        Me.cmbAcc.Location = New System.Drawing.Point(101, 2)
        Me.cmbAcc.Name = "cmbAcc"
        Me.cmbAcc.Size = New System.Drawing.Size(136, 22)
        Me.cmbAcc.TabIndex = 2
        '
        'lblAccRpt
        '
        Me.lblAccRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccRpt.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAccRpt.Location = New System.Drawing.Point(2, 4)
        Me.lblAccRpt.Name = "lblAccRpt"
        Me.lblAccRpt.Size = New System.Drawing.Size(95, 20)
        Me.lblAccRpt.Text = "View A/c Report"
        '
        'pnlMonth
        '
        Me.pnlMonth.Controls.Add(Me.btnMthRpt)
        Me.pnlMonth.Controls.Add(Me.TabControl1)
        Me.pnlMonth.Controls.Add(Me.CmbYr)
        Me.pnlMonth.Controls.Add(Me.pnlLine)
        Me.pnlMonth.Controls.Add(Me.btnMth)
        Me.pnlMonth.Controls.Add(Me.lblYr)
        Me.pnlMonth.Controls.Add(Me.cmbMon)
        Me.pnlMonth.Controls.Add(Me.lblSelMon)
        Me.pnlMonth.Controls.Add(Me.lblMonRpt)
        Me.pnlMonth.Location = New System.Drawing.Point(0, 0)
        Me.pnlMonth.Name = "pnlMonth"
        Me.pnlMonth.Size = New System.Drawing.Size(240, 268)
        Me.pnlMonth.Visible = False
        '
        'btnMthRpt
        '
        Me.btnMthRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnMthRpt.Location = New System.Drawing.Point(143, 4)
        Me.btnMthRpt.Name = "btnMthRpt"
        Me.btnMthRpt.Size = New System.Drawing.Size(91, 15)
        Me.btnMthRpt.TabIndex = 23
        Me.btnMthRpt.Text = "Save Report"
        Me.btnMthRpt.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.None
        Me.TabControl1.Location = New System.Drawing.Point(0, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 222)
        Me.TabControl1.TabIndex = 18
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.wbReport)
        Me.TabPage1.Controls.Add(Me.pnlProgress)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 199)
        Me.TabPage1.Text = "Report"
        '
        'wbReport
        '
        Me.wbReport.Location = New System.Drawing.Point(0, 0)
        Me.wbReport.Name = "wbReport"
        Me.wbReport.Size = New System.Drawing.Size(240, 199)
        Me.wbReport.Visible = False
        '
        'pnlProgress
        '
        Me.pnlProgress.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.pnlProgress.Controls.Add(Me.ProgressBar1)
        Me.pnlProgress.Controls.Add(Me.lblLoading)
        Me.pnlProgress.Location = New System.Drawing.Point(10, 53)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(220, 82)
        Me.pnlProgress.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 46)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(210, 25)
        '
        'lblLoading
        '
        Me.lblLoading.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLoading.Location = New System.Drawing.Point(3, 14)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(214, 20)
        Me.lblLoading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pctBarGraph)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(232, 196)
        Me.TabPage2.Text = "Bar Graph"
        '
        'pctBarGraph
        '
        Me.pctBarGraph.Location = New System.Drawing.Point(0, 0)
        Me.pctBarGraph.Name = "pctBarGraph"
        Me.pctBarGraph.Size = New System.Drawing.Size(240, 199)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pctBudgetGraph)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(232, 196)
        Me.TabPage3.Text = "Budget Graph"
        '
        'pctBudgetGraph
        '
        Me.pctBudgetGraph.Location = New System.Drawing.Point(0, 0)
        Me.pctBudgetGraph.Name = "pctBudgetGraph"
        Me.pctBudgetGraph.Size = New System.Drawing.Size(240, 199)
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pctPieGraph)
        Me.TabPage6.Location = New System.Drawing.Point(0, 0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(232, 196)
        Me.TabPage6.Text = "Pie Graph"
        '
        'pctPieGraph
        '
        Me.pctPieGraph.Location = New System.Drawing.Point(0, 0)
        Me.pctPieGraph.Name = "pctPieGraph"
        Me.pctPieGraph.Size = New System.Drawing.Size(240, 199)
        '
        'CmbYr
        '
        Me.CmbYr.Location = New System.Drawing.Point(143, 21)
        Me.CmbYr.Name = "CmbYr"
        Me.CmbYr.Size = New System.Drawing.Size(52, 22)
        Me.CmbYr.TabIndex = 11
        '
        'pnlLine
        '
        Me.pnlLine.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.pnlLine.Location = New System.Drawing.Point(1, 44)
        Me.pnlLine.Name = "pnlLine"
        Me.pnlLine.Size = New System.Drawing.Size(240, 1)
        '
        'btnMth
        '
        Me.btnMth.Location = New System.Drawing.Point(201, 21)
        Me.btnMth.Name = "btnMth"
        Me.btnMth.Size = New System.Drawing.Size(33, 20)
        Me.btnMth.TabIndex = 6
        Me.btnMth.Text = "GO"
        '
        'lblYr
        '
        Me.lblYr.Location = New System.Drawing.Point(103, 24)
        Me.lblYr.Name = "lblYr"
        Me.lblYr.Size = New System.Drawing.Size(41, 20)
        Me.lblYr.Text = "Year :"
        '
        'cmbMon
        '
        Me.cmbMon.Location = New System.Drawing.Point(55, 21)
        Me.cmbMon.Name = "cmbMon"
        Me.cmbMon.Size = New System.Drawing.Size(43, 22)
        Me.cmbMon.TabIndex = 2
        '
        'lblSelMon
        '
        Me.lblSelMon.Location = New System.Drawing.Point(6, 24)
        Me.lblSelMon.Name = "lblSelMon"
        Me.lblSelMon.Size = New System.Drawing.Size(47, 20)
        Me.lblSelMon.Text = "Month :"
        '
        'lblMonRpt
        '
        Me.lblMonRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblMonRpt.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMonRpt.Location = New System.Drawing.Point(4, 4)
        Me.lblMonRpt.Name = "lblMonRpt"
        Me.lblMonRpt.Size = New System.Drawing.Size(125, 20)
        Me.lblMonRpt.Text = "View Monthly Report"
        '
        'pnlGroup
        '
        Me.pnlGroup.Controls.Add(Me.grpRD3)
        Me.pnlGroup.Controls.Add(Me.lblgrcfa)
        Me.pnlGroup.Controls.Add(Me.lblgrcf)
        Me.pnlGroup.Controls.Add(Me.grpRD2)
        Me.pnlGroup.Controls.Add(Me.grpRD1)
        Me.pnlGroup.Controls.Add(Me.lblgt)
        Me.pnlGroup.Controls.Add(Me.lblGrpTot)
        Me.pnlGroup.Controls.Add(Me.lstGrp)
        Me.pnlGroup.Controls.Add(Me.bntGrp)
        Me.pnlGroup.Controls.Add(Me.dtgrp2)
        Me.pnlGroup.Controls.Add(Me.dtgrp1)
        Me.pnlGroup.Controls.Add(Me.cmbGrp)
        Me.pnlGroup.Controls.Add(Me.lblGrpRpt)
        Me.pnlGroup.Location = New System.Drawing.Point(0, 0)
        Me.pnlGroup.Name = "pnlGroup"
        Me.pnlGroup.Size = New System.Drawing.Size(240, 268)
        Me.pnlGroup.Visible = False
        '
        'grpRD3
        '
        Me.grpRD3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.grpRD3.Location = New System.Drawing.Point(198, 24)
        Me.grpRD3.Name = "grpRD3"
        Me.grpRD3.Size = New System.Drawing.Size(35, 20)
        Me.grpRD3.TabIndex = 14
        Me.grpRD3.Text = "All"
        '
        'lblgrcfa
        '
        Me.lblgrcfa.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblgrcfa.Location = New System.Drawing.Point(158, 66)
        Me.lblgrcfa.Name = "lblgrcfa"
        Me.lblgrcfa.Size = New System.Drawing.Size(79, 15)
        '
        'lblgrcf
        '
        Me.lblgrcf.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblgrcf.Location = New System.Drawing.Point(6, 66)
        Me.lblgrcf.Name = "lblgrcf"
        Me.lblgrcf.Size = New System.Drawing.Size(152, 15)
        Me.lblgrcf.Text = "Carry forward group balance:"
        Me.lblgrcf.Visible = False
        '
        'grpRD2
        '
        Me.grpRD2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.grpRD2.Location = New System.Drawing.Point(98, 24)
        Me.grpRD2.Name = "grpRD2"
        Me.grpRD2.Size = New System.Drawing.Size(96, 20)
        Me.grpRD2.TabIndex = 10
        Me.grpRD2.Text = "Between Dates"
        '
        'grpRD1
        '
        Me.grpRD1.Checked = True
        Me.grpRD1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.grpRD1.Location = New System.Drawing.Point(2, 24)
        Me.grpRD1.Name = "grpRD1"
        Me.grpRD1.Size = New System.Drawing.Size(95, 20)
        Me.grpRD1.TabIndex = 9
        Me.grpRD1.Text = "Current Month"
        '
        'lblgt
        '
        Me.lblgt.Font = New System.Drawing.Font("Georgia", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblgt.Location = New System.Drawing.Point(158, 250)
        Me.lblgt.Name = "lblgt"
        Me.lblgt.Size = New System.Drawing.Size(79, 20)
        '
        'lblGrpTot
        '
        Me.lblGrpTot.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblGrpTot.Location = New System.Drawing.Point(6, 250)
        Me.lblGrpTot.Name = "lblGrpTot"
        Me.lblGrpTot.Size = New System.Drawing.Size(152, 20)
        Me.lblGrpTot.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblGrpTot.Visible = False
        '
        'lstGrp
        '
        Me.lstGrp.ContextMenu = Me.mnuContext
        Me.lstGrp.Location = New System.Drawing.Point(3, 81)
        Me.lstGrp.Name = "lstGrp"
        Me.lstGrp.Size = New System.Drawing.Size(235, 166)
        Me.lstGrp.TabIndex = 6
        '
        'bntGrp
        '
        Me.bntGrp.Location = New System.Drawing.Point(193, 44)
        Me.bntGrp.Name = "bntGrp"
        Me.bntGrp.Size = New System.Drawing.Size(45, 22)
        Me.bntGrp.TabIndex = 4
        Me.bntGrp.Text = "GO"
        '
        'dtgrp2
        '
        Me.dtgrp2.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.dtgrp2.Enabled = False
        Me.dtgrp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtgrp2.Location = New System.Drawing.Point(98, 44)
        Me.dtgrp2.Name = "dtgrp2"
        Me.dtgrp2.Size = New System.Drawing.Size(92, 22)
        Me.dtgrp2.TabIndex = 3
        Me.dtgrp2.Value = New Date(2009, 1, 31, 0, 0, 0, 0)
        '
        'dtgrp1
        '
        Me.dtgrp1.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.dtgrp1.Enabled = False
        Me.dtgrp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtgrp1.Location = New System.Drawing.Point(3, 44)
        Me.dtgrp1.Name = "dtgrp1"
        Me.dtgrp1.Size = New System.Drawing.Size(92, 22)
        Me.dtgrp1.TabIndex = 2
        Me.dtgrp1.Value = New Date(2009, 1, 29, 0, 0, 0, 0)
        '
        'cmbGrp
        '
        Me.cmbGrp.Location = New System.Drawing.Point(138, 2)
        Me.cmbGrp.Name = "cmbGrp"
        Me.cmbGrp.Size = New System.Drawing.Size(100, 22)
        Me.cmbGrp.TabIndex = 1
        '
        'lblGrpRpt
        '
        Me.lblGrpRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblGrpRpt.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblGrpRpt.Location = New System.Drawing.Point(4, 4)
        Me.lblGrpRpt.Name = "lblGrpRpt"
        Me.lblGrpRpt.Size = New System.Drawing.Size(135, 20)
        Me.lblGrpRpt.Text = "View Groupwise Report"
        '
        'pnlNewBudget
        '
        Me.pnlNewBudget.AutoScroll = True
        Me.pnlNewBudget.Controls.Add(Me.TabControl2)
        Me.pnlNewBudget.Location = New System.Drawing.Point(0, 0)
        Me.pnlNewBudget.Name = "pnlNewBudget"
        Me.pnlNewBudget.Size = New System.Drawing.Size(240, 268)
        Me.pnlNewBudget.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(240, 268)
        Me.TabControl2.TabIndex = 15
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnBgNew)
        Me.TabPage4.Controls.Add(Me.lblNewBudget)
        Me.TabPage4.Controls.Add(Me.lblBgAcc)
        Me.TabPage4.Controls.Add(Me.cmbBgAcc)
        Me.TabPage4.Controls.Add(Me.cmbBgMth)
        Me.TabPage4.Controls.Add(Me.cmbBgYr)
        Me.TabPage4.Controls.Add(Me.lblBgMth)
        Me.TabPage4.Controls.Add(Me.txtBgAmt)
        Me.TabPage4.Controls.Add(Me.lblBgAmt)
        Me.TabPage4.Controls.Add(Me.lblBgYr)
        Me.TabPage4.Location = New System.Drawing.Point(0, 0)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(240, 245)
        Me.TabPage4.Text = "New Budget"
        '
        'btnBgNew
        '
        Me.btnBgNew.Location = New System.Drawing.Point(120, 139)
        Me.btnBgNew.Name = "btnBgNew"
        Me.btnBgNew.Size = New System.Drawing.Size(72, 20)
        Me.btnBgNew.TabIndex = 9
        Me.btnBgNew.Text = "Submit"
        '
        'lblNewBudget
        '
        Me.lblNewBudget.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblNewBudget.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblNewBudget.Location = New System.Drawing.Point(4, 4)
        Me.lblNewBudget.Name = "lblNewBudget"
        Me.lblNewBudget.Size = New System.Drawing.Size(82, 20)
        Me.lblNewBudget.Text = "New Budget"
        '
        'lblBgAcc
        '
        Me.lblBgAcc.Location = New System.Drawing.Point(19, 36)
        Me.lblBgAcc.Name = "lblBgAcc"
        Me.lblBgAcc.Size = New System.Drawing.Size(94, 20)
        Me.lblBgAcc.Text = "Select Account :"
        '
        'cmbBgAcc
        '
        Me.cmbBgAcc.Location = New System.Drawing.Point(120, 32)
        Me.cmbBgAcc.Name = "cmbBgAcc"
        Me.cmbBgAcc.Size = New System.Drawing.Size(100, 22)
        Me.cmbBgAcc.TabIndex = 5
        '
        'cmbBgMth
        '
        Me.cmbBgMth.Location = New System.Drawing.Point(120, 59)
        Me.cmbBgMth.Name = "cmbBgMth"
        Me.cmbBgMth.Size = New System.Drawing.Size(100, 22)
        Me.cmbBgMth.TabIndex = 6
        '
        'cmbBgYr
        '
        Me.cmbBgYr.Location = New System.Drawing.Point(120, 86)
        Me.cmbBgYr.Name = "cmbBgYr"
        Me.cmbBgYr.Size = New System.Drawing.Size(100, 22)
        Me.cmbBgYr.TabIndex = 7
        '
        'lblBgMth
        '
        Me.lblBgMth.Location = New System.Drawing.Point(30, 63)
        Me.lblBgMth.Name = "lblBgMth"
        Me.lblBgMth.Size = New System.Drawing.Size(86, 20)
        Me.lblBgMth.Text = "Select Month :"
        '
        'txtBgAmt
        '
        Me.txtBgAmt.Location = New System.Drawing.Point(120, 113)
        Me.txtBgAmt.MaxLength = 20
        Me.txtBgAmt.Name = "txtBgAmt"
        Me.txtBgAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtBgAmt.TabIndex = 8
        '
        'lblBgAmt
        '
        Me.lblBgAmt.Location = New System.Drawing.Point(24, 116)
        Me.lblBgAmt.Name = "lblBgAmt"
        Me.lblBgAmt.Size = New System.Drawing.Size(88, 20)
        Me.lblBgAmt.Text = "Enter Amount :"
        '
        'lblBgYr
        '
        Me.lblBgYr.Location = New System.Drawing.Point(39, 89)
        Me.lblBgYr.Name = "lblBgYr"
        Me.lblBgYr.Size = New System.Drawing.Size(75, 20)
        Me.lblBgYr.Text = "Select Year :"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.pnlABg)
        Me.TabPage5.Controls.Add(Me.btnABg)
        Me.TabPage5.Controls.Add(Me.lstABg)
        Me.TabPage5.Controls.Add(Me.cmbABgYr)
        Me.TabPage5.Controls.Add(Me.cmbABgMn)
        Me.TabPage5.Controls.Add(Me.lblAutoBgYr)
        Me.TabPage5.Controls.Add(Me.lblAutoBgMn)
        Me.TabPage5.Controls.Add(Me.lblAutoBg)
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(232, 242)
        Me.TabPage5.Text = "Auto Budget"
        '
        'pnlABg
        '
        Me.pnlABg.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.pnlABg.Controls.Add(Me.lblPnlABg)
        Me.pnlABg.Controls.Add(Me.pnlABg1)
        Me.pnlABg.Location = New System.Drawing.Point(30, 50)
        Me.pnlABg.Name = "pnlABg"
        Me.pnlABg.Size = New System.Drawing.Size(186, 94)
        Me.pnlABg.Visible = False
        '
        'lblPnlABg
        '
        Me.lblPnlABg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPnlABg.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPnlABg.Location = New System.Drawing.Point(4, 6)
        Me.lblPnlABg.Name = "lblPnlABg"
        Me.lblPnlABg.Size = New System.Drawing.Size(114, 20)
        Me.lblPnlABg.Text = "Set New Amount"
        '
        'pnlABg1
        '
        Me.pnlABg1.Controls.Add(Me.btnPnlABg)
        Me.pnlABg1.Controls.Add(Me.txtABg)
        Me.pnlABg1.Controls.Add(Me.lblAbgAmt)
        Me.pnlABg1.Controls.Add(Me.lblPnlBgAcc)
        Me.pnlABg1.Location = New System.Drawing.Point(1, 26)
        Me.pnlABg1.Name = "pnlABg1"
        Me.pnlABg1.Size = New System.Drawing.Size(184, 67)
        '
        'btnPnlABg
        '
        Me.btnPnlABg.Location = New System.Drawing.Point(148, 40)
        Me.btnPnlABg.Name = "btnPnlABg"
        Me.btnPnlABg.Size = New System.Drawing.Size(30, 20)
        Me.btnPnlABg.TabIndex = 3
        Me.btnPnlABg.Text = "GO"
        '
        'txtABg
        '
        Me.txtABg.Location = New System.Drawing.Point(64, 39)
        Me.txtABg.MaxLength = 20
        Me.txtABg.Name = "txtABg"
        Me.txtABg.Size = New System.Drawing.Size(81, 21)
        Me.txtABg.TabIndex = 2
        '
        'lblAbgAmt
        '
        Me.lblAbgAmt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAbgAmt.Location = New System.Drawing.Point(8, 41)
        Me.lblAbgAmt.Name = "lblAbgAmt"
        Me.lblAbgAmt.Size = New System.Drawing.Size(55, 20)
        Me.lblAbgAmt.Text = "Amount :"
        '
        'lblPnlBgAcc
        '
        Me.lblPnlBgAcc.Location = New System.Drawing.Point(8, 6)
        Me.lblPnlBgAcc.Name = "lblPnlBgAcc"
        Me.lblPnlBgAcc.Size = New System.Drawing.Size(170, 31)
        '
        'btnABg
        '
        Me.btnABg.Location = New System.Drawing.Point(198, 220)
        Me.btnABg.Name = "btnABg"
        Me.btnABg.Size = New System.Drawing.Size(40, 20)
        Me.btnABg.TabIndex = 7
        Me.btnABg.Text = "GO"
        '
        'lstABg
        '
        Me.lstABg.ContextMenu = Me.mnuContextABg
        Me.lstABg.Location = New System.Drawing.Point(3, 22)
        Me.lstABg.Name = "lstABg"
        Me.lstABg.Size = New System.Drawing.Size(235, 194)
        Me.lstABg.TabIndex = 6
        '
        'mnuContextABg
        '
        Me.mnuContextABg.MenuItems.Add(Me.mnuContextABgUpd)
        '
        'mnuContextABgUpd
        '
        Me.mnuContextABgUpd.Text = "Update..."
        '
        'cmbABgYr
        '
        Me.cmbABgYr.Location = New System.Drawing.Point(141, 220)
        Me.cmbABgYr.Name = "cmbABgYr"
        Me.cmbABgYr.Size = New System.Drawing.Size(52, 22)
        Me.cmbABgYr.TabIndex = 4
        '
        'cmbABgMn
        '
        Me.cmbABgMn.Location = New System.Drawing.Point(50, 220)
        Me.cmbABgMn.Name = "cmbABgMn"
        Me.cmbABgMn.Size = New System.Drawing.Size(52, 22)
        Me.cmbABgMn.TabIndex = 3
        '
        'lblAutoBgYr
        '
        Me.lblAutoBgYr.Location = New System.Drawing.Point(103, 223)
        Me.lblAutoBgYr.Name = "lblAutoBgYr"
        Me.lblAutoBgYr.Size = New System.Drawing.Size(38, 20)
        Me.lblAutoBgYr.Text = "Year :"
        '
        'lblAutoBgMn
        '
        Me.lblAutoBgMn.Location = New System.Drawing.Point(3, 223)
        Me.lblAutoBgMn.Name = "lblAutoBgMn"
        Me.lblAutoBgMn.Size = New System.Drawing.Size(49, 20)
        Me.lblAutoBgMn.Text = "Month :"
        '
        'lblAutoBg
        '
        Me.lblAutoBg.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAutoBg.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAutoBg.Location = New System.Drawing.Point(4, 4)
        Me.lblAutoBg.Name = "lblAutoBg"
        Me.lblAutoBg.Size = New System.Drawing.Size(77, 20)
        Me.lblAutoBg.Text = "Auto Budget"
        '
        'pnlViewBudget
        '
        Me.pnlViewBudget.Controls.Add(Me.lblBSav)
        Me.pnlViewBudget.Controls.Add(Me.lblBExp)
        Me.pnlViewBudget.Controls.Add(Me.lblBInc)
        Me.pnlViewBudget.Controls.Add(Me.lblBudgetSav)
        Me.pnlViewBudget.Controls.Add(Me.lblBudgetExp)
        Me.pnlViewBudget.Controls.Add(Me.lblBudgetInc)
        Me.pnlViewBudget.Controls.Add(Me.lstBg)
        Me.pnlViewBudget.Controls.Add(Me.btnBgView)
        Me.pnlViewBudget.Controls.Add(Me.cmbViewBgYr)
        Me.pnlViewBudget.Controls.Add(Me.lblViewBgYr)
        Me.pnlViewBudget.Controls.Add(Me.cmbViewBgMn)
        Me.pnlViewBudget.Controls.Add(Me.lblViewBgMn)
        Me.pnlViewBudget.Controls.Add(Me.lblEditBudget)
        Me.pnlViewBudget.Location = New System.Drawing.Point(0, 0)
        Me.pnlViewBudget.Name = "pnlViewBudget"
        Me.pnlViewBudget.Size = New System.Drawing.Size(240, 268)
        Me.pnlViewBudget.Visible = False
        '
        'lblBSav
        '
        Me.lblBSav.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBSav.Location = New System.Drawing.Point(127, 246)
        Me.lblBSav.Name = "lblBSav"
        Me.lblBSav.Size = New System.Drawing.Size(100, 20)
        '
        'lblBExp
        '
        Me.lblBExp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBExp.Location = New System.Drawing.Point(127, 227)
        Me.lblBExp.Name = "lblBExp"
        Me.lblBExp.Size = New System.Drawing.Size(100, 20)
        '
        'lblBInc
        '
        Me.lblBInc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBInc.Location = New System.Drawing.Point(127, 208)
        Me.lblBInc.Name = "lblBInc"
        Me.lblBInc.Size = New System.Drawing.Size(100, 20)
        '
        'lblBudgetSav
        '
        Me.lblBudgetSav.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBudgetSav.Location = New System.Drawing.Point(2, 246)
        Me.lblBudgetSav.Name = "lblBudgetSav"
        Me.lblBudgetSav.Size = New System.Drawing.Size(115, 20)
        Me.lblBudgetSav.Text = "Budgeted Savings :"
        '
        'lblBudgetExp
        '
        Me.lblBudgetExp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBudgetExp.Location = New System.Drawing.Point(2, 227)
        Me.lblBudgetExp.Name = "lblBudgetExp"
        Me.lblBudgetExp.Size = New System.Drawing.Size(125, 20)
        Me.lblBudgetExp.Text = "Budgeted Expenses :"
        '
        'lblBudgetInc
        '
        Me.lblBudgetInc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBudgetInc.Location = New System.Drawing.Point(2, 208)
        Me.lblBudgetInc.Name = "lblBudgetInc"
        Me.lblBudgetInc.Size = New System.Drawing.Size(128, 20)
        Me.lblBudgetInc.Text = "Budgeted Income  :"
        '
        'lstBg
        '
        Me.lstBg.ContextMenu = Me.mnuContextBg
        Me.lstBg.Location = New System.Drawing.Point(2, 46)
        Me.lstBg.Name = "lstBg"
        Me.lstBg.Size = New System.Drawing.Size(236, 156)
        Me.lstBg.TabIndex = 6
        '
        'mnuContextBg
        '
        Me.mnuContextBg.MenuItems.Add(Me.mnuContextBgAdd)
        Me.mnuContextBg.MenuItems.Add(Me.mnuContextBgUpdate)
        Me.mnuContextBg.MenuItems.Add(Me.mnuContextBgDelete)
        '
        'mnuContextBgAdd
        '
        Me.mnuContextBgAdd.Text = "Add..."
        '
        'mnuContextBgUpdate
        '
        Me.mnuContextBgUpdate.Text = "Update..."
        '
        'mnuContextBgDelete
        '
        Me.mnuContextBgDelete.Text = "Delete"
        '
        'btnBgView
        '
        Me.btnBgView.Location = New System.Drawing.Point(208, 23)
        Me.btnBgView.Name = "btnBgView"
        Me.btnBgView.Size = New System.Drawing.Size(30, 20)
        Me.btnBgView.TabIndex = 5
        Me.btnBgView.Text = "GO"
        '
        'cmbViewBgYr
        '
        Me.cmbViewBgYr.Location = New System.Drawing.Point(148, 23)
        Me.cmbViewBgYr.Name = "cmbViewBgYr"
        Me.cmbViewBgYr.Size = New System.Drawing.Size(56, 22)
        Me.cmbViewBgYr.TabIndex = 4
        '
        'lblViewBgYr
        '
        Me.lblViewBgYr.Location = New System.Drawing.Point(110, 25)
        Me.lblViewBgYr.Name = "lblViewBgYr"
        Me.lblViewBgYr.Size = New System.Drawing.Size(37, 20)
        Me.lblViewBgYr.Text = "Year :"
        '
        'cmbViewBgMn
        '
        Me.cmbViewBgMn.Location = New System.Drawing.Point(51, 23)
        Me.cmbViewBgMn.Name = "cmbViewBgMn"
        Me.cmbViewBgMn.Size = New System.Drawing.Size(56, 22)
        Me.cmbViewBgMn.TabIndex = 2
        '
        'lblViewBgMn
        '
        Me.lblViewBgMn.Location = New System.Drawing.Point(4, 25)
        Me.lblViewBgMn.Name = "lblViewBgMn"
        Me.lblViewBgMn.Size = New System.Drawing.Size(47, 20)
        Me.lblViewBgMn.Text = "Month :"
        '
        'lblEditBudget
        '
        Me.lblEditBudget.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEditBudget.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEditBudget.Location = New System.Drawing.Point(4, 4)
        Me.lblEditBudget.Name = "lblEditBudget"
        Me.lblEditBudget.Size = New System.Drawing.Size(102, 20)
        Me.lblEditBudget.Text = "View/Edit Budget"
        '
        'pnlCalcTip
        '
        Me.pnlCalcTip.AutoScroll = True
        Me.pnlCalcTip.Controls.Add(Me.lblTotEachPay)
        Me.pnlCalcTip.Controls.Add(Me.lblTotAmtPay)
        Me.pnlCalcTip.Controls.Add(Me.lblTotTipAmt)
        Me.pnlCalcTip.Controls.Add(Me.btnTip)
        Me.pnlCalcTip.Controls.Add(Me.numPpl)
        Me.pnlCalcTip.Controls.Add(Me.numTip)
        Me.pnlCalcTip.Controls.Add(Me.rdTip2)
        Me.pnlCalcTip.Controls.Add(Me.rdTip1)
        Me.pnlCalcTip.Controls.Add(Me.txtBillAmt)
        Me.pnlCalcTip.Controls.Add(Me.lblEachPay)
        Me.pnlCalcTip.Controls.Add(Me.lblAmtPay)
        Me.pnlCalcTip.Controls.Add(Me.lblTipAmt)
        Me.pnlCalcTip.Controls.Add(Me.lblPpl)
        Me.pnlCalcTip.Controls.Add(Me.lblTip)
        Me.pnlCalcTip.Controls.Add(Me.lblBillAmt)
        Me.pnlCalcTip.Controls.Add(Me.lblCalcTip)
        Me.pnlCalcTip.Location = New System.Drawing.Point(0, 0)
        Me.pnlCalcTip.Name = "pnlCalcTip"
        Me.pnlCalcTip.Size = New System.Drawing.Size(240, 268)
        Me.pnlCalcTip.Visible = False
        '
        'lblTotEachPay
        '
        Me.lblTotEachPay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotEachPay.Location = New System.Drawing.Point(144, 228)
        Me.lblTotEachPay.Name = "lblTotEachPay"
        Me.lblTotEachPay.Size = New System.Drawing.Size(80, 20)
        '
        'lblTotAmtPay
        '
        Me.lblTotAmtPay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotAmtPay.Location = New System.Drawing.Point(144, 205)
        Me.lblTotAmtPay.Name = "lblTotAmtPay"
        Me.lblTotAmtPay.Size = New System.Drawing.Size(81, 20)
        '
        'lblTotTipAmt
        '
        Me.lblTotTipAmt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotTipAmt.Location = New System.Drawing.Point(144, 182)
        Me.lblTotTipAmt.Name = "lblTotTipAmt"
        Me.lblTotTipAmt.Size = New System.Drawing.Size(81, 20)
        '
        'btnTip
        '
        Me.btnTip.Location = New System.Drawing.Point(132, 149)
        Me.btnTip.Name = "btnTip"
        Me.btnTip.Size = New System.Drawing.Size(84, 25)
        Me.btnTip.TabIndex = 12
        Me.btnTip.Text = "Calculate"
        '
        'numPpl
        '
        Me.numPpl.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.numPpl.Location = New System.Drawing.Point(161, 114)
        Me.numPpl.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numPpl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPpl.Name = "numPpl"
        Me.numPpl.Size = New System.Drawing.Size(55, 25)
        Me.numPpl.TabIndex = 11
        Me.numPpl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numTip
        '
        Me.numTip.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.numTip.Location = New System.Drawing.Point(161, 80)
        Me.numTip.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numTip.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTip.Name = "numTip"
        Me.numTip.Size = New System.Drawing.Size(55, 25)
        Me.numTip.TabIndex = 10
        Me.numTip.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rdTip2
        '
        Me.rdTip2.Location = New System.Drawing.Point(54, 83)
        Me.rdTip2.Name = "rdTip2"
        Me.rdTip2.Size = New System.Drawing.Size(100, 20)
        Me.rdTip2.TabIndex = 9
        Me.rdTip2.TabStop = False
        Me.rdTip2.Text = "Exact Amount"
        '
        'rdTip1
        '
        Me.rdTip1.Checked = True
        Me.rdTip1.Location = New System.Drawing.Point(54, 61)
        Me.rdTip1.Name = "rdTip1"
        Me.rdTip1.Size = New System.Drawing.Size(96, 20)
        Me.rdTip1.TabIndex = 8
        Me.rdTip1.Text = "Percentage"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.Location = New System.Drawing.Point(106, 29)
        Me.txtBillAmt.MaxLength = 10
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(110, 21)
        Me.txtBillAmt.TabIndex = 7
        '
        'lblEachPay
        '
        Me.lblEachPay.Location = New System.Drawing.Point(17, 228)
        Me.lblEachPay.Name = "lblEachPay"
        Me.lblEachPay.Size = New System.Drawing.Size(86, 20)
        Me.lblEachPay.Text = "Each one pay :"
        '
        'lblAmtPay
        '
        Me.lblAmtPay.Location = New System.Drawing.Point(17, 205)
        Me.lblAmtPay.Name = "lblAmtPay"
        Me.lblAmtPay.Size = New System.Drawing.Size(127, 20)
        Me.lblAmtPay.Text = "Total Amount to pay : "
        '
        'lblTipAmt
        '
        Me.lblTipAmt.Location = New System.Drawing.Point(17, 182)
        Me.lblTipAmt.Name = "lblTipAmt"
        Me.lblTipAmt.Size = New System.Drawing.Size(76, 20)
        Me.lblTipAmt.Text = "Tip Amount :"
        '
        'lblPpl
        '
        Me.lblPpl.Location = New System.Drawing.Point(23, 117)
        Me.lblPpl.Name = "lblPpl"
        Me.lblPpl.Size = New System.Drawing.Size(111, 20)
        Me.lblPpl.Text = "Number of people : "
        '
        'lblTip
        '
        Me.lblTip.Location = New System.Drawing.Point(23, 62)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(30, 20)
        Me.lblTip.Text = "Tip : "
        '
        'lblBillAmt
        '
        Me.lblBillAmt.Location = New System.Drawing.Point(23, 30)
        Me.lblBillAmt.Name = "lblBillAmt"
        Me.lblBillAmt.Size = New System.Drawing.Size(75, 20)
        Me.lblBillAmt.Text = "Bill Amount : "
        '
        'lblCalcTip
        '
        Me.lblCalcTip.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCalcTip.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblCalcTip.Location = New System.Drawing.Point(4, 4)
        Me.lblCalcTip.Name = "lblCalcTip"
        Me.lblCalcTip.Size = New System.Drawing.Size(83, 20)
        Me.lblCalcTip.Text = "Tip Calculator"
        '
        'pnlMainScr
        '
        Me.pnlMainScr.Controls.Add(Me.pcthelp)
        Me.pnlMainScr.Controls.Add(Me.pctcalc)
        Me.pnlMainScr.Controls.Add(Me.pctbackup)
        Me.pnlMainScr.Controls.Add(Me.pctbudget)
        Me.pnlMainScr.Controls.Add(Me.pctcurrency)
        Me.pnlMainScr.Controls.Add(Me.pctsummary)
        Me.pnlMainScr.Controls.Add(Me.pctreport)
        Me.pnlMainScr.Controls.Add(Me.pctexpense)
        Me.pnlMainScr.Controls.Add(Me.pctincome)
        Me.pnlMainScr.Controls.Add(Me.pctbxMain)
        Me.pnlMainScr.Location = New System.Drawing.Point(0, 0)
        Me.pnlMainScr.Name = "pnlMainScr"
        Me.pnlMainScr.Size = New System.Drawing.Size(240, 268)
        Me.pnlMainScr.Visible = False
        '
        'pcthelp
        '
        Me.pcthelp.Image = CType(resources.GetObject("pcthelp.Image"), System.Drawing.Image)
        Me.pcthelp.Location = New System.Drawing.Point(164, 146)
        Me.pcthelp.Name = "pcthelp"
        Me.pcthelp.Size = New System.Drawing.Size(61, 61)
        '
        'pctcalc
        '
        Me.pctcalc.Image = CType(resources.GetObject("pctcalc.Image"), System.Drawing.Image)
        Me.pctcalc.Location = New System.Drawing.Point(89, 146)
        Me.pctcalc.Name = "pctcalc"
        Me.pctcalc.Size = New System.Drawing.Size(61, 61)
        '
        'pctbackup
        '
        Me.pctbackup.Image = CType(resources.GetObject("pctbackup.Image"), System.Drawing.Image)
        Me.pctbackup.Location = New System.Drawing.Point(13, 146)
        Me.pctbackup.Name = "pctbackup"
        Me.pctbackup.Size = New System.Drawing.Size(61, 61)
        '
        'pctbudget
        '
        Me.pctbudget.Image = CType(resources.GetObject("pctbudget.Image"), System.Drawing.Image)
        Me.pctbudget.Location = New System.Drawing.Point(164, 79)
        Me.pctbudget.Name = "pctbudget"
        Me.pctbudget.Size = New System.Drawing.Size(61, 60)
        '
        'pctcurrency
        '
        Me.pctcurrency.Image = CType(resources.GetObject("pctcurrency.Image"), System.Drawing.Image)
        Me.pctcurrency.Location = New System.Drawing.Point(89, 79)
        Me.pctcurrency.Name = "pctcurrency"
        Me.pctcurrency.Size = New System.Drawing.Size(61, 60)
        '
        'pctsummary
        '
        Me.pctsummary.Image = CType(resources.GetObject("pctsummary.Image"), System.Drawing.Image)
        Me.pctsummary.Location = New System.Drawing.Point(13, 79)
        Me.pctsummary.Name = "pctsummary"
        Me.pctsummary.Size = New System.Drawing.Size(61, 60)
        '
        'pctreport
        '
        Me.pctreport.Image = CType(resources.GetObject("pctreport.Image"), System.Drawing.Image)
        Me.pctreport.Location = New System.Drawing.Point(164, 11)
        Me.pctreport.Name = "pctreport"
        Me.pctreport.Size = New System.Drawing.Size(61, 61)
        '
        'pctexpense
        '
        Me.pctexpense.Image = CType(resources.GetObject("pctexpense.Image"), System.Drawing.Image)
        Me.pctexpense.Location = New System.Drawing.Point(89, 11)
        Me.pctexpense.Name = "pctexpense"
        Me.pctexpense.Size = New System.Drawing.Size(61, 61)
        '
        'pctincome
        '
        Me.pctincome.Image = CType(resources.GetObject("pctincome.Image"), System.Drawing.Image)
        Me.pctincome.Location = New System.Drawing.Point(13, 11)
        Me.pctincome.Name = "pctincome"
        Me.pctincome.Size = New System.Drawing.Size(61, 61)
        '
        'pctbxMain
        '
        Me.pctbxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pctbxMain.Image = CType(resources.GetObject("pctbxMain.Image"), System.Drawing.Image)
        Me.pctbxMain.Location = New System.Drawing.Point(0, 0)
        Me.pctbxMain.Name = "pctbxMain"
        Me.pctbxMain.Size = New System.Drawing.Size(240, 268)
        '
        'pnlRegister
        '
        Me.pnlRegister.AutoScroll = True
        Me.pnlRegister.Controls.Add(Me.btnRegister)
        Me.pnlRegister.Controls.Add(Me.txtLicence)
        Me.pnlRegister.Controls.Add(Me.lblLicenceKey)
        Me.pnlRegister.Controls.Add(Me.lblRegisterMsg)
        Me.pnlRegister.Controls.Add(Me.lblIMEINo)
        Me.pnlRegister.Controls.Add(Me.lblDeviceId)
        Me.pnlRegister.Controls.Add(Me.lblRegisterStatus)
        Me.pnlRegister.Controls.Add(Me.lblRegister)
        Me.pnlRegister.Location = New System.Drawing.Point(0, 0)
        Me.pnlRegister.Name = "pnlRegister"
        Me.pnlRegister.Size = New System.Drawing.Size(240, 268)
        Me.pnlRegister.Visible = False
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(4, 179)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(83, 20)
        Me.btnRegister.TabIndex = 7
        Me.btnRegister.Text = "Register"
        '
        'txtLicence
        '
        Me.txtLicence.Location = New System.Drawing.Point(4, 132)
        Me.txtLicence.MaxLength = 100
        Me.txtLicence.Multiline = True
        Me.txtLicence.Name = "txtLicence"
        Me.txtLicence.Size = New System.Drawing.Size(233, 45)
        Me.txtLicence.TabIndex = 6
        '
        'lblLicenceKey
        '
        Me.lblLicenceKey.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblLicenceKey.Location = New System.Drawing.Point(4, 117)
        Me.lblLicenceKey.Name = "lblLicenceKey"
        Me.lblLicenceKey.Size = New System.Drawing.Size(111, 20)
        Me.lblLicenceKey.Text = "Enter License Key:"
        '
        'lblRegisterMsg
        '
        Me.lblRegisterMsg.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblRegisterMsg.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblRegisterMsg.Location = New System.Drawing.Point(4, 76)
        Me.lblRegisterMsg.Name = "lblRegisterMsg"
        Me.lblRegisterMsg.Size = New System.Drawing.Size(233, 41)
        Me.lblRegisterMsg.Text = "To register, please email the Device ID to support@vendor.example and get your lice" & _
            "nse key to unlock all features of moneyControl."
        '
        'lblIMEINo
        '
        Me.lblIMEINo.Location = New System.Drawing.Point(4, 54)
        Me.lblIMEINo.Name = "lblIMEINo"
        Me.lblIMEINo.Size = New System.Drawing.Size(233, 20)
        '
        'lblDeviceId
        '
        Me.lblDeviceId.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblDeviceId.Location = New System.Drawing.Point(4, 39)
        Me.lblDeviceId.Name = "lblDeviceId"
        Me.lblDeviceId.Size = New System.Drawing.Size(62, 20)
        Me.lblDeviceId.Text = "Device ID:"
        '
        'lblRegisterStatus
        '
        Me.lblRegisterStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblRegisterStatus.ForeColor = System.Drawing.Color.Green
        Me.lblRegisterStatus.Location = New System.Drawing.Point(30, 20)
        Me.lblRegisterStatus.Name = "lblRegisterStatus"
        Me.lblRegisterStatus.Size = New System.Drawing.Size(185, 20)
        Me.lblRegisterStatus.Text = "moneyControl - Unregistered"
        '
        'lblRegister
        '
        Me.lblRegister.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblRegister.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblRegister.Location = New System.Drawing.Point(4, 4)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(51, 20)
        Me.lblRegister.Text = "Register"
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.rdbckall)
        Me.pnlBackup.Controls.Add(Me.rdbckallac)
        Me.pnlBackup.Controls.Add(Me.rdbkp)
        Me.pnlBackup.Controls.Add(Me.lblRstBkStat)
        Me.pnlBackup.Controls.Add(Me.PgBar)
        Me.pnlBackup.Controls.Add(Me.btnRestore)
        Me.pnlBackup.Controls.Add(Me.lblRstBck)
        Me.pnlBackup.Controls.Add(Me.lblRestore)
        Me.pnlBackup.Controls.Add(Me.btnBackup)
        Me.pnlBackup.Controls.Add(Me.lblBckTxt)
        Me.pnlBackup.Controls.Add(Me.lblBackup)
        Me.pnlBackup.Controls.Add(Me.lblResBck)
        Me.pnlBackup.Location = New System.Drawing.Point(0, 0)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(240, 268)
        Me.pnlBackup.Visible = False
        '
        'rdbckall
        '
        Me.rdbckall.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.rdbckall.Location = New System.Drawing.Point(99, 76)
        Me.rdbckall.Name = "rdbckall"
        Me.rdbckall.Size = New System.Drawing.Size(131, 20)
        Me.rdbckall.TabIndex = 36
        Me.rdbckall.Text = "Backup and remove data"
        '
        'rdbckallac
        '
        Me.rdbckallac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.rdbckallac.Location = New System.Drawing.Point(4, 98)
        Me.rdbckallac.Name = "rdbckallac"
        Me.rdbckallac.Size = New System.Drawing.Size(216, 20)
        Me.rdbckallac.TabIndex = 35
        Me.rdbckallac.Text = "Backup and remove all data and accounts"
        '
        'rdbkp
        '
        Me.rdbkp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.rdbkp.Location = New System.Drawing.Point(4, 76)
        Me.rdbkp.Name = "rdbkp"
        Me.rdbkp.Size = New System.Drawing.Size(87, 20)
        Me.rdbkp.TabIndex = 34
        Me.rdbkp.Text = "Normal Backup"
        '
        'lblRstBkStat
        '
        Me.lblRstBkStat.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblRstBkStat.Location = New System.Drawing.Point(9, 148)
        Me.lblRstBkStat.Name = "lblRstBkStat"
        Me.lblRstBkStat.Size = New System.Drawing.Size(97, 13)
        Me.lblRstBkStat.Visible = False
        '
        'PgBar
        '
        Me.PgBar.Location = New System.Drawing.Point(4, 163)
        Me.PgBar.Name = "PgBar"
        Me.PgBar.Size = New System.Drawing.Size(231, 7)
        Me.PgBar.Visible = False
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(78, 237)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(83, 23)
        Me.btnRestore.TabIndex = 8
        Me.btnRestore.Text = "Restore"
        '
        'lblRstBck
        '
        Me.lblRstBck.Location = New System.Drawing.Point(4, 197)
        Me.lblRstBck.Name = "lblRstBck"
        Me.lblRstBck.Size = New System.Drawing.Size(233, 29)
        Me.lblRstBck.Text = "Tap 'Restore' button below to restore from the backup file."
        '
        'lblRestore
        '
        Me.lblRestore.Font = New System.Drawing.Font("Tahoma", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblRestore.ForeColor = System.Drawing.Color.Indigo
        Me.lblRestore.Location = New System.Drawing.Point(4, 177)
        Me.lblRestore.Name = "lblRestore"
        Me.lblRestore.Size = New System.Drawing.Size(100, 20)
        Me.lblRestore.Text = "Restore from file"
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(78, 120)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(83, 23)
        Me.btnBackup.TabIndex = 3
        Me.btnBackup.Text = "Backup"
        '
        'lblBckTxt
        '
        Me.lblBckTxt.Location = New System.Drawing.Point(4, 44)
        Me.lblBckTxt.Name = "lblBckTxt"
        Me.lblBckTxt.Size = New System.Drawing.Size(233, 32)
        Me.lblBckTxt.Text = "Tap 'Backup' button below to create the complete backup of your accounts."
        '
        'lblBackup
        '
        Me.lblBackup.Font = New System.Drawing.Font("Tahoma", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblBackup.ForeColor = System.Drawing.Color.Indigo
        Me.lblBackup.Location = New System.Drawing.Point(4, 25)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(100, 20)
        Me.lblBackup.Text = "Create Backup"
        '
        'lblResBck
        '
        Me.lblResBck.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblResBck.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblResBck.Location = New System.Drawing.Point(4, 4)
        Me.lblResBck.Name = "lblResBck"
        Me.lblResBck.Size = New System.Drawing.Size(100, 20)
        Me.lblResBck.Text = "Restore / Backup"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlLoginSetup
        '
        Me.pnlLoginSetup.AutoScroll = True
        Me.pnlLoginSetup.Controls.Add(Me.lblInfo)
        Me.pnlLoginSetup.Controls.Add(Me.btnLoginSetup)
        Me.pnlLoginSetup.Controls.Add(Me.txtAns)
        Me.pnlLoginSetup.Controls.Add(Me.txtQues)
        Me.pnlLoginSetup.Controls.Add(Me.txtCPass)
        Me.pnlLoginSetup.Controls.Add(Me.txtPass)
        Me.pnlLoginSetup.Controls.Add(Me.lblAnswer)
        Me.pnlLoginSetup.Controls.Add(Me.lblQuestion)
        Me.pnlLoginSetup.Controls.Add(Me.lblcpassword)
        Me.pnlLoginSetup.Controls.Add(Me.lblPassword)
        Me.pnlLoginSetup.Controls.Add(Me.chkLogin)
        Me.pnlLoginSetup.Controls.Add(Me.lblLoginSetup)
        Me.pnlLoginSetup.Location = New System.Drawing.Point(0, 0)
        Me.pnlLoginSetup.Name = "pnlLoginSetup"
        Me.pnlLoginSetup.Size = New System.Drawing.Size(240, 268)
        Me.pnlLoginSetup.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblInfo.Location = New System.Drawing.Point(3, 188)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(229, 64)
        Me.lblInfo.Text = "Security question and answer will help you in resetting your password, in case yo" & _
            "u forget it. Always set easily remembered security question and answer, which can" & _
            "'t be easily guessed by others."
        '
        'btnLoginSetup
        '
        Me.btnLoginSetup.Location = New System.Drawing.Point(122, 166)
        Me.btnLoginSetup.Name = "btnLoginSetup"
        Me.btnLoginSetup.Size = New System.Drawing.Size(72, 20)
        Me.btnLoginSetup.TabIndex = 10
        Me.btnLoginSetup.Text = "Submit"
        '
        'txtAns
        '
        Me.txtAns.Location = New System.Drawing.Point(122, 142)
        Me.txtAns.MaxLength = 50
        Me.txtAns.Name = "txtAns"
        Me.txtAns.Size = New System.Drawing.Size(110, 21)
        Me.txtAns.TabIndex = 9
        '
        'txtQues
        '
        Me.txtQues.Location = New System.Drawing.Point(122, 93)
        Me.txtQues.MaxLength = 150
        Me.txtQues.Multiline = True
        Me.txtQues.Name = "txtQues"
        Me.txtQues.Size = New System.Drawing.Size(110, 46)
        Me.txtQues.TabIndex = 8
        '
        'txtCPass
        '
        Me.txtCPass.Location = New System.Drawing.Point(122, 69)
        Me.txtCPass.MaxLength = 20
        Me.txtCPass.Name = "txtCPass"
        Me.txtCPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCPass.Size = New System.Drawing.Size(110, 21)
        Me.txtCPass.TabIndex = 7
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(122, 45)
        Me.txtPass.MaxLength = 20
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(110, 21)
        Me.txtPass.TabIndex = 6
        '
        'lblAnswer
        '
        Me.lblAnswer.Location = New System.Drawing.Point(19, 144)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.Size = New System.Drawing.Size(100, 20)
        Me.lblAnswer.Text = "Security Answer :"
        '
        'lblQuestion
        '
        Me.lblQuestion.Location = New System.Drawing.Point(11, 107)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(109, 20)
        Me.lblQuestion.Text = "Security Question :"
        '
        'lblcpassword
        '
        Me.lblcpassword.Location = New System.Drawing.Point(12, 71)
        Me.lblcpassword.Name = "lblcpassword"
        Me.lblcpassword.Size = New System.Drawing.Size(111, 20)
        Me.lblcpassword.Text = "Confirm Password :"
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(23, 46)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(100, 20)
        Me.lblPassword.Text = "Enter Password :"
        '
        'chkLogin
        '
        Me.chkLogin.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.chkLogin.Location = New System.Drawing.Point(57, 21)
        Me.chkLogin.Name = "chkLogin"
        Me.chkLogin.Size = New System.Drawing.Size(137, 20)
        Me.chkLogin.TabIndex = 1
        Me.chkLogin.Text = "Enable login screen"
        '
        'lblLoginSetup
        '
        Me.lblLoginSetup.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblLoginSetup.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblLoginSetup.Location = New System.Drawing.Point(4, 4)
        Me.lblLoginSetup.Name = "lblLoginSetup"
        Me.lblLoginSetup.Size = New System.Drawing.Size(70, 20)
        Me.lblLoginSetup.Text = "Login Setup"
        '
        'pnlLogin
        '
        Me.pnlLogin.AutoScroll = True
        Me.pnlLogin.Controls.Add(Me.pnlFPass1)
        Me.pnlLogin.Controls.Add(Me.btnLogin)
        Me.pnlLogin.Controls.Add(Me.txtLogin)
        Me.pnlLogin.Controls.Add(Me.PictureBox2)
        Me.pnlLogin.Controls.Add(Me.lnkFPass)
        Me.pnlLogin.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(240, 268)
        Me.pnlLogin.Visible = False
        '
        'pnlFPass1
        '
        Me.pnlFPass1.AutoScroll = True
        Me.pnlFPass1.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.pnlFPass1.Controls.Add(Me.lblForgotPass)
        Me.pnlFPass1.Controls.Add(Me.pnlFPass2)
        Me.pnlFPass1.Location = New System.Drawing.Point(7, 14)
        Me.pnlFPass1.Name = "pnlFPass1"
        Me.pnlFPass1.Size = New System.Drawing.Size(227, 174)
        Me.pnlFPass1.Visible = False
        '
        'lblForgotPass
        '
        Me.lblForgotPass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblForgotPass.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblForgotPass.Location = New System.Drawing.Point(5, 3)
        Me.lblForgotPass.Name = "lblForgotPass"
        Me.lblForgotPass.Size = New System.Drawing.Size(115, 20)
        Me.lblForgotPass.Text = "Forgot Password"
        '
        'pnlFPass2
        '
        Me.pnlFPass2.Controls.Add(Me.lblFPAns)
        Me.pnlFPass2.Controls.Add(Me.btnFPReset)
        Me.pnlFPass2.Controls.Add(Me.btnFPSubmit)
        Me.pnlFPass2.Controls.Add(Me.txtFPAns)
        Me.pnlFPass2.Controls.Add(Me.lblFPQues)
        Me.pnlFPass2.Controls.Add(Me.lblFPTxt)
        Me.pnlFPass2.Location = New System.Drawing.Point(1, 23)
        Me.pnlFPass2.Name = "pnlFPass2"
        Me.pnlFPass2.Size = New System.Drawing.Size(225, 150)
        '
        'lblFPAns
        '
        Me.lblFPAns.Location = New System.Drawing.Point(29, 104)
        Me.lblFPAns.Name = "lblFPAns"
        Me.lblFPAns.Size = New System.Drawing.Size(40, 10)
        Me.lblFPAns.Visible = False
        '
        'btnFPReset
        '
        Me.btnFPReset.Location = New System.Drawing.Point(146, 114)
        Me.btnFPReset.Name = "btnFPReset"
        Me.btnFPReset.Size = New System.Drawing.Size(72, 20)
        Me.btnFPReset.TabIndex = 4
        Me.btnFPReset.Text = "Cancel"
        '
        'btnFPSubmit
        '
        Me.btnFPSubmit.Location = New System.Drawing.Point(7, 114)
        Me.btnFPSubmit.Name = "btnFPSubmit"
        Me.btnFPSubmit.Size = New System.Drawing.Size(132, 20)
        Me.btnFPSubmit.TabIndex = 3
        Me.btnFPSubmit.Text = "Reset Password"
        '
        'txtFPAns
        '
        Me.txtFPAns.Location = New System.Drawing.Point(7, 83)
        Me.txtFPAns.MaxLength = 50
        Me.txtFPAns.Name = "txtFPAns"
        Me.txtFPAns.Size = New System.Drawing.Size(211, 21)
        Me.txtFPAns.TabIndex = 2
        '
        'lblFPQues
        '
        Me.lblFPQues.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblFPQues.Location = New System.Drawing.Point(7, 35)
        Me.lblFPQues.Name = "lblFPQues"
        Me.lblFPQues.Size = New System.Drawing.Size(212, 43)
        '
        'lblFPTxt
        '
        Me.lblFPTxt.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblFPTxt.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblFPTxt.Location = New System.Drawing.Point(7, 2)
        Me.lblFPTxt.Name = "lblFPTxt"
        Me.lblFPTxt.Size = New System.Drawing.Size(212, 30)
        Me.lblFPTxt.Text = "Answer the given security question to reset the password."
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(72, 125)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(95, 20)
        Me.btnLogin.TabIndex = 1
        Me.btnLogin.Text = "Login"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(43, 89)
        Me.txtLogin.MaxLength = 20
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLogin.Size = New System.Drawing.Size(158, 21)
        Me.txtLogin.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(231, 174)
        '
        'lnkFPass
        '
        Me.lnkFPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        Me.lnkFPass.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lnkFPass.Location = New System.Drawing.Point(148, 193)
        Me.lnkFPass.Name = "lnkFPass"
        Me.lnkFPass.Size = New System.Drawing.Size(89, 20)
        Me.lnkFPass.TabIndex = 2
        Me.lnkFPass.Text = "Forgot Password"
        '
        'pnlBalSheet
        '
        Me.pnlBalSheet.Controls.Add(Me.btnBalSht)
        Me.pnlBalSheet.Controls.Add(Me.wbBalSheet)
        Me.pnlBalSheet.Controls.Add(Me.lblBalSht)
        Me.pnlBalSheet.Controls.Add(Me.prgsBalSht)
        Me.pnlBalSheet.Controls.Add(Me.lblBalSheet)
        Me.pnlBalSheet.Location = New System.Drawing.Point(0, 0)
        Me.pnlBalSheet.Name = "pnlBalSheet"
        Me.pnlBalSheet.Size = New System.Drawing.Size(240, 268)
        Me.pnlBalSheet.Visible = False
        '
        'btnBalSht
        '
        Me.btnBalSht.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnBalSht.Location = New System.Drawing.Point(112, 4)
        Me.btnBalSht.Name = "btnBalSht"
        Me.btnBalSht.Size = New System.Drawing.Size(104, 16)
        Me.btnBalSht.TabIndex = 4
        Me.btnBalSht.Text = "Save Report"
        Me.btnBalSht.Visible = False
        '
        'wbBalSheet
        '
        Me.wbBalSheet.Location = New System.Drawing.Point(0, 23)
        Me.wbBalSheet.Name = "wbBalSheet"
        Me.wbBalSheet.Size = New System.Drawing.Size(240, 244)
        Me.wbBalSheet.Visible = False
        '
        'lblBalSht
        '
        Me.lblBalSht.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBalSht.Location = New System.Drawing.Point(3, 109)
        Me.lblBalSht.Name = "lblBalSht"
        Me.lblBalSht.Size = New System.Drawing.Size(142, 20)
        Me.lblBalSht.Text = "Generating Trial Balance..."
        Me.lblBalSht.Visible = False
        '
        'prgsBalSht
        '
        Me.prgsBalSht.Location = New System.Drawing.Point(4, 129)
        Me.prgsBalSht.Name = "prgsBalSht"
        Me.prgsBalSht.Size = New System.Drawing.Size(233, 10)
        Me.prgsBalSht.Visible = False
        '
        'lblBalSheet
        '
        Me.lblBalSheet.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBalSheet.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblBalSheet.Location = New System.Drawing.Point(4, 4)
        Me.lblBalSheet.Name = "lblBalSheet"
        Me.lblBalSheet.Size = New System.Drawing.Size(84, 20)
        Me.lblBalSheet.Text = "Trial Balance"
        '
        'pnlYear
        '
        Me.pnlYear.Controls.Add(Me.btnSavRpt)
        Me.pnlYear.Controls.Add(Me.lblPrgsYr)
        Me.pnlYear.Controls.Add(Me.prgsYrRpt)
        Me.pnlYear.Controls.Add(Me.wbYear)
        Me.pnlYear.Controls.Add(Me.btnYrRpt)
        Me.pnlYear.Controls.Add(Me.CmbYrRpt)
        Me.pnlYear.Controls.Add(Me.lblSelYr)
        Me.pnlYear.Controls.Add(Me.lblYrRpt)
        Me.pnlYear.Location = New System.Drawing.Point(0, 0)
        Me.pnlYear.Name = "pnlYear"
        Me.pnlYear.Size = New System.Drawing.Size(240, 268)
        Me.pnlYear.Visible = False
        '
        'btnSavRpt
        '
        Me.btnSavRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSavRpt.Location = New System.Drawing.Point(114, 4)
        Me.btnSavRpt.Name = "btnSavRpt"
        Me.btnSavRpt.Size = New System.Drawing.Size(98, 19)
        Me.btnSavRpt.TabIndex = 6
        Me.btnSavRpt.Text = "Save Report"
        Me.btnSavRpt.Visible = False
        '
        'lblPrgsYr
        '
        Me.lblPrgsYr.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblPrgsYr.Location = New System.Drawing.Point(4, 108)
        Me.lblPrgsYr.Name = "lblPrgsYr"
        Me.lblPrgsYr.Size = New System.Drawing.Size(140, 20)
        Me.lblPrgsYr.Text = "Generating Yearly Report..."
        Me.lblPrgsYr.Visible = False
        '
        'prgsYrRpt
        '
        Me.prgsYrRpt.Location = New System.Drawing.Point(4, 128)
        Me.prgsYrRpt.Name = "prgsYrRpt"
        Me.prgsYrRpt.Size = New System.Drawing.Size(233, 10)
        Me.prgsYrRpt.Visible = False
        '
        'wbYear
        '
        Me.wbYear.Location = New System.Drawing.Point(0, 27)
        Me.wbYear.Name = "wbYear"
        Me.wbYear.Size = New System.Drawing.Size(240, 243)
        Me.wbYear.Visible = False
        '
        'btnYrRpt
        '
        Me.btnYrRpt.Location = New System.Drawing.Point(190, 3)
        Me.btnYrRpt.Name = "btnYrRpt"
        Me.btnYrRpt.Size = New System.Drawing.Size(35, 20)
        Me.btnYrRpt.TabIndex = 3
        Me.btnYrRpt.Text = "GO"
        '
        'CmbYrRpt
        '
        Me.CmbYrRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CmbYrRpt.Location = New System.Drawing.Point(136, 3)
        Me.CmbYrRpt.Name = "CmbYrRpt"
        Me.CmbYrRpt.Size = New System.Drawing.Size(48, 20)
        Me.CmbYrRpt.TabIndex = 2
        '
        'lblSelYr
        '
        Me.lblSelYr.Location = New System.Drawing.Point(96, 4)
        Me.lblSelYr.Name = "lblSelYr"
        Me.lblSelYr.Size = New System.Drawing.Size(37, 20)
        Me.lblSelYr.Text = "Year :"
        '
        'lblYrRpt
        '
        Me.lblYrRpt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblYrRpt.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblYrRpt.Location = New System.Drawing.Point(4, 4)
        Me.lblYrRpt.Name = "lblYrRpt"
        Me.lblYrRpt.Size = New System.Drawing.Size(83, 20)
        Me.lblYrRpt.Text = "Yearly Report"
        '
        'pnlSubAccount
        '
        Me.pnlSubAccount.AutoScroll = True
        Me.pnlSubAccount.Controls.Add(Me.pnlSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.btnSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.lblSAcc)
        Me.pnlSubAccount.Controls.Add(Me.lstSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.txtSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.lblSubAccName)
        Me.pnlSubAccount.Controls.Add(Me.lblAddSubAccMsg)
        Me.pnlSubAccount.Controls.Add(Me.lblSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.CmbSelSubAcc)
        Me.pnlSubAccount.Controls.Add(Me.lblAddSubAcc)
        Me.pnlSubAccount.Location = New System.Drawing.Point(0, 0)
        Me.pnlSubAccount.Name = "pnlSubAccount"
        Me.pnlSubAccount.Size = New System.Drawing.Size(240, 268)
        '
        'pnlSubAcc
        '
        Me.pnlSubAcc.AutoScroll = True
        Me.pnlSubAcc.BackColor = System.Drawing.Color.DarkBlue
        Me.pnlSubAcc.Controls.Add(Me.lblModSubAcc)
        Me.pnlSubAcc.Controls.Add(Me.pnlSubAcc1)
        Me.pnlSubAcc.Location = New System.Drawing.Point(21, 48)
        Me.pnlSubAcc.Name = "pnlSubAcc"
        Me.pnlSubAcc.Size = New System.Drawing.Size(200, 100)
        Me.pnlSubAcc.Visible = False
        '
        'lblModSubAcc
        '
        Me.lblModSubAcc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblModSubAcc.ForeColor = System.Drawing.Color.White
        Me.lblModSubAcc.Location = New System.Drawing.Point(4, 3)
        Me.lblModSubAcc.Name = "lblModSubAcc"
        Me.lblModSubAcc.Size = New System.Drawing.Size(168, 17)
        Me.lblModSubAcc.Text = "Modify Expense Sub Account"
        '
        'pnlSubAcc1
        '
        Me.pnlSubAcc1.Controls.Add(Me.btnCnSubAcc)
        Me.pnlSubAcc1.Controls.Add(Me.btnReSubAcc)
        Me.pnlSubAcc1.Controls.Add(Me.txtReSubAcc)
        Me.pnlSubAcc1.Controls.Add(Me.lblReSubAcc)
        Me.pnlSubAcc1.Location = New System.Drawing.Point(1, 23)
        Me.pnlSubAcc1.Name = "pnlSubAcc1"
        Me.pnlSubAcc1.Size = New System.Drawing.Size(198, 76)
        '
        'btnCnSubAcc
        '
        Me.btnCnSubAcc.Location = New System.Drawing.Point(88, 48)
        Me.btnCnSubAcc.Name = "btnCnSubAcc"
        Me.btnCnSubAcc.Size = New System.Drawing.Size(72, 20)
        Me.btnCnSubAcc.TabIndex = 3
        Me.btnCnSubAcc.Text = "Cancel"
        '
        'btnReSubAcc
        '
        Me.btnReSubAcc.Location = New System.Drawing.Point(10, 48)
        Me.btnReSubAcc.Name = "btnReSubAcc"
        Me.btnReSubAcc.Size = New System.Drawing.Size(72, 20)
        Me.btnReSubAcc.TabIndex = 2
        Me.btnReSubAcc.Text = "Submit"
        '
        'txtReSubAcc
        '
        Me.txtReSubAcc.Location = New System.Drawing.Point(10, 22)
        Me.txtReSubAcc.Name = "txtReSubAcc"
        Me.txtReSubAcc.Size = New System.Drawing.Size(177, 21)
        Me.txtReSubAcc.TabIndex = 1
        '
        'lblReSubAcc
        '
        Me.lblReSubAcc.Location = New System.Drawing.Point(10, 2)
        Me.lblReSubAcc.Name = "lblReSubAcc"
        Me.lblReSubAcc.Size = New System.Drawing.Size(125, 17)
        Me.lblReSubAcc.Text = "Re enter sub account"
        '
        'btnSubAcc
        '
        Me.btnSubAcc.Location = New System.Drawing.Point(122, 95)
        Me.btnSubAcc.Name = "btnSubAcc"
        Me.btnSubAcc.Size = New System.Drawing.Size(72, 20)
        Me.btnSubAcc.TabIndex = 20
        Me.btnSubAcc.Text = "Submit"
        '
        'lblSAcc
        '
        Me.lblSAcc.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblSAcc.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSAcc.Location = New System.Drawing.Point(4, 122)
        Me.lblSAcc.Name = "lblSAcc"
        Me.lblSAcc.Size = New System.Drawing.Size(178, 12)
        '
        'lstSubAcc
        '
        Me.lstSubAcc.ContextMenu = Me.mnuContextSubAcc
        Me.lstSubAcc.Location = New System.Drawing.Point(4, 135)
        Me.lstSubAcc.Name = "lstSubAcc"
        Me.lstSubAcc.Size = New System.Drawing.Size(231, 102)
        Me.lstSubAcc.TabIndex = 15
        '
        'mnuContextSubAcc
        '
        Me.mnuContextSubAcc.MenuItems.Add(Me.mnuContextSubAccUpd)
        Me.mnuContextSubAcc.MenuItems.Add(Me.mnuContextSubAccDel)
        '
        'mnuContextSubAccUpd
        '
        Me.mnuContextSubAccUpd.Text = "Update"
        '
        'mnuContextSubAccDel
        '
        Me.mnuContextSubAccDel.Text = "Delete"
        '
        'txtSubAcc
        '
        Me.txtSubAcc.Location = New System.Drawing.Point(122, 72)
        Me.txtSubAcc.MaxLength = 50
        Me.txtSubAcc.Name = "txtSubAcc"
        Me.txtSubAcc.Size = New System.Drawing.Size(113, 21)
        Me.txtSubAcc.TabIndex = 14
        '
        'lblSubAccName
        '
        Me.lblSubAccName.Location = New System.Drawing.Point(4, 74)
        Me.lblSubAccName.Name = "lblSubAccName"
        Me.lblSubAccName.Size = New System.Drawing.Size(116, 20)
        Me.lblSubAccName.Text = "Sub Account Name :"
        '
        'lblAddSubAccMsg
        '
        Me.lblAddSubAccMsg.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblAddSubAccMsg.ForeColor = System.Drawing.Color.Purple
        Me.lblAddSubAccMsg.Location = New System.Drawing.Point(3, 21)
        Me.lblAddSubAccMsg.Name = "lblAddSubAccMsg"
        Me.lblAddSubAccMsg.Size = New System.Drawing.Size(231, 27)
        Me.lblAddSubAccMsg.Text = "Dropdown box below will be empty if there is no user created account under expens" & _
            "e group."
        '
        'lblSubAcc
        '
        Me.lblSubAcc.Location = New System.Drawing.Point(3, 51)
        Me.lblSubAcc.Name = "lblSubAcc"
        Me.lblSubAcc.Size = New System.Drawing.Size(118, 20)
        Me.lblSubAcc.Text = "Select Expense A/c :"
        '
        'CmbSelSubAcc
        '
        Me.CmbSelSubAcc.Location = New System.Drawing.Point(122, 48)
        Me.CmbSelSubAcc.Name = "CmbSelSubAcc"
        Me.CmbSelSubAcc.Size = New System.Drawing.Size(113, 22)
        Me.CmbSelSubAcc.TabIndex = 13
        '
        'lblAddSubAcc
        '
        Me.lblAddSubAcc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddSubAcc.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAddSubAcc.Location = New System.Drawing.Point(4, 4)
        Me.lblAddSubAcc.Name = "lblAddSubAcc"
        Me.lblAddSubAcc.Size = New System.Drawing.Size(154, 15)
        Me.lblAddSubAcc.Text = "Add Expense Sub Account"
        '
        'pnlYrGraph
        '
        Me.pnlYrGraph.Controls.Add(Me.TabControl3)
        Me.pnlYrGraph.Controls.Add(Me.prgsYrGrp)
        Me.pnlYrGraph.Controls.Add(Me.btnGrpYr)
        Me.pnlYrGraph.Controls.Add(Me.cmbYrGrp)
        Me.pnlYrGraph.Controls.Add(Me.lblYrGraph)
        Me.pnlYrGraph.Controls.Add(Me.lblYrGrp)
        Me.pnlYrGraph.Location = New System.Drawing.Point(0, 0)
        Me.pnlYrGraph.Name = "pnlYrGraph"
        Me.pnlYrGraph.Size = New System.Drawing.Size(240, 268)
        Me.pnlYrGraph.Visible = False
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage8)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.None
        Me.TabControl3.Location = New System.Drawing.Point(0, 24)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(240, 246)
        Me.TabControl3.TabIndex = 1
        Me.TabControl3.Visible = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.wbYrGrp)
        Me.TabPage7.Location = New System.Drawing.Point(0, 0)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(240, 223)
        Me.TabPage7.Text = "Year Summary"
        '
        'wbYrGrp
        '
        Me.wbYrGrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbYrGrp.Location = New System.Drawing.Point(0, 0)
        Me.wbYrGrp.Name = "wbYrGrp"
        Me.wbYrGrp.Size = New System.Drawing.Size(240, 223)
        Me.wbYrGrp.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.pctYrGrp)
        Me.TabPage8.Location = New System.Drawing.Point(0, 0)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(232, 220)
        Me.TabPage8.Text = "Graph"
        '
        'pctYrGrp
        '
        Me.pctYrGrp.Location = New System.Drawing.Point(0, 0)
        Me.pctYrGrp.Name = "pctYrGrp"
        Me.pctYrGrp.Size = New System.Drawing.Size(240, 223)
        '
        'prgsYrGrp
        '
        Me.prgsYrGrp.Location = New System.Drawing.Point(3, 131)
        Me.prgsYrGrp.Name = "prgsYrGrp"
        Me.prgsYrGrp.Size = New System.Drawing.Size(233, 10)
        Me.prgsYrGrp.Visible = False
        '
        'btnGrpYr
        '
        Me.btnGrpYr.Location = New System.Drawing.Point(190, 2)
        Me.btnGrpYr.Name = "btnGrpYr"
        Me.btnGrpYr.Size = New System.Drawing.Size(36, 20)
        Me.btnGrpYr.TabIndex = 3
        Me.btnGrpYr.Text = "GO"
        '
        'cmbYrGrp
        '
        Me.cmbYrGrp.Location = New System.Drawing.Point(114, 2)
        Me.cmbYrGrp.Name = "cmbYrGrp"
        Me.cmbYrGrp.Size = New System.Drawing.Size(70, 22)
        Me.cmbYrGrp.TabIndex = 2
        '
        'lblYrGraph
        '
        Me.lblYrGraph.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblYrGraph.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblYrGraph.Location = New System.Drawing.Point(4, 4)
        Me.lblYrGraph.Name = "lblYrGraph"
        Me.lblYrGraph.Size = New System.Drawing.Size(100, 15)
        Me.lblYrGraph.Text = "Yearly Summary"
        '
        'lblYrGrp
        '
        Me.lblYrGrp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblYrGrp.Location = New System.Drawing.Point(3, 115)
        Me.lblYrGrp.Name = "lblYrGrp"
        Me.lblYrGrp.Size = New System.Drawing.Size(199, 14)
        Me.lblYrGrp.Text = "Generating yearly graph, please wait..."
        '
        'lblCurrency
        '
        Me.lblCurrency.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCurrency.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblCurrency.Location = New System.Drawing.Point(4, 4)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(77, 15)
        Me.lblCurrency.Text = "Set Currency"
        '
        'rdCurrency1
        '
        Me.rdCurrency1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.rdCurrency1.Location = New System.Drawing.Point(11, 30)
        Me.rdCurrency1.Name = "rdCurrency1"
        Me.rdCurrency1.Size = New System.Drawing.Size(226, 20)
        Me.rdCurrency1.TabIndex = 11
        Me.rdCurrency1.Text = "Choose your currency from the list."
        '
        'rdCurrency2
        '
        Me.rdCurrency2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.rdCurrency2.Location = New System.Drawing.Point(11, 106)
        Me.rdCurrency2.Name = "rdCurrency2"
        Me.rdCurrency2.Size = New System.Drawing.Size(184, 20)
        Me.rdCurrency2.TabIndex = 12
        Me.rdCurrency2.Text = "Enter your currency symbol."
        '
        'lblOR
        '
        Me.lblOR.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblOR.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblOR.Location = New System.Drawing.Point(110, 85)
        Me.lblOR.Name = "lblOR"
        Me.lblOR.Size = New System.Drawing.Size(28, 21)
        Me.lblOR.Text = "OR"
        '
        'txtCurrency
        '
        Me.txtCurrency.Location = New System.Drawing.Point(31, 130)
        Me.txtCurrency.MaxLength = 2
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(100, 21)
        Me.txtCurrency.TabIndex = 13
        '
        'bntCurrency
        '
        Me.bntCurrency.Location = New System.Drawing.Point(31, 157)
        Me.bntCurrency.Name = "bntCurrency"
        Me.bntCurrency.Size = New System.Drawing.Size(72, 20)
        Me.bntCurrency.TabIndex = 14
        Me.bntCurrency.Text = "Submit"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Items.Add("Rs")
        Me.cmbCurrency.Items.Add("$")
        Me.cmbCurrency.Items.Add("£")
        Me.cmbCurrency.Items.Add("¥")
        Me.cmbCurrency.Items.Add("₤")
        Me.cmbCurrency.Items.Add("€")
        Me.cmbCurrency.Items.Add("¤")
        Me.cmbCurrency.Location = New System.Drawing.Point(31, 53)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(100, 22)
        Me.cmbCurrency.TabIndex = 15
        '
        'pnlCurrency
        '
        Me.pnlCurrency.AutoScroll = True
        Me.pnlCurrency.Controls.Add(Me.cmbCurrency)
        Me.pnlCurrency.Controls.Add(Me.bntCurrency)
        Me.pnlCurrency.Controls.Add(Me.txtCurrency)
        Me.pnlCurrency.Controls.Add(Me.lblOR)
        Me.pnlCurrency.Controls.Add(Me.rdCurrency2)
        Me.pnlCurrency.Controls.Add(Me.rdCurrency1)
        Me.pnlCurrency.Controls.Add(Me.lblCurrency)
        Me.pnlCurrency.Location = New System.Drawing.Point(0, 0)
        Me.pnlCurrency.Name = "pnlCurrency"
        Me.pnlCurrency.Size = New System.Drawing.Size(240, 268)
        Me.pnlCurrency.Visible = False
        '
        'pnlVerify
        '
        Me.pnlVerify.AutoScroll = True
        Me.pnlVerify.Controls.Add(Me.lblVerifyNotes)
        Me.pnlVerify.Controls.Add(Me.btnVerify)
        Me.pnlVerify.Controls.Add(Me.txtLicenseKey)
        Me.pnlVerify.Controls.Add(Me.lblLicense)
        Me.pnlVerify.Controls.Add(Me.lblVerCD)
        Me.pnlVerify.Controls.Add(Me.lblVerCode)
        Me.pnlVerify.Controls.Add(Me.lblDID)
        Me.pnlVerify.Controls.Add(Me.lblDevId)
        Me.pnlVerify.Controls.Add(Me.lblVerify)
        Me.pnlVerify.Location = New System.Drawing.Point(0, 0)
        Me.pnlVerify.Name = "pnlVerify"
        Me.pnlVerify.Size = New System.Drawing.Size(240, 268)
        Me.pnlVerify.Visible = False
        '
        'lblVerifyNotes
        '
        Me.lblVerifyNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblVerifyNotes.ForeColor = System.Drawing.Color.DimGray
        Me.lblVerifyNotes.Location = New System.Drawing.Point(4, 185)
        Me.lblVerifyNotes.Name = "lblVerifyNotes"
        Me.lblVerifyNotes.Size = New System.Drawing.Size(222, 64)
        Me.lblVerifyNotes.Text = "For verification please visit http://www.vendor.example/verify and give your Devi" & _
            "ce ID and Verification Code OR email your Device ID and Verification Code to info" & _
            "@vendor.example."
        '
        'btnVerify
        '
        Me.btnVerify.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnVerify.Location = New System.Drawing.Point(4, 141)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(85, 27)
        Me.btnVerify.TabIndex = 13
        Me.btnVerify.Text = "Verify"
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Location = New System.Drawing.Point(4, 92)
        Me.txtLicenseKey.MaxLength = 100
        Me.txtLicenseKey.Multiline = True
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(230, 46)
        Me.txtLicenseKey.TabIndex = 6
        '
        'lblLicense
        '
        Me.lblLicense.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblLicense.Location = New System.Drawing.Point(4, 75)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(112, 17)
        Me.lblLicense.Text = "Enter License Key:"
        '
        'lblVerCD
        '
        Me.lblVerCD.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblVerCD.Location = New System.Drawing.Point(106, 49)
        Me.lblVerCD.Name = "lblVerCD"
        Me.lblVerCD.Size = New System.Drawing.Size(85, 20)
        '
        'lblVerCode
        '
        Me.lblVerCode.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblVerCode.Location = New System.Drawing.Point(4, 52)
        Me.lblVerCode.Name = "lblVerCode"
        Me.lblVerCode.Size = New System.Drawing.Size(104, 15)
        Me.lblVerCode.Text = "Verification Code:"
        '
        'lblDID
        '
        Me.lblDID.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblDID.Location = New System.Drawing.Point(65, 26)
        Me.lblDID.Name = "lblDID"
        Me.lblDID.Size = New System.Drawing.Size(130, 21)
        '
        'lblDevId
        '
        Me.lblDevId.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblDevId.Location = New System.Drawing.Point(4, 29)
        Me.lblDevId.Name = "lblDevId"
        Me.lblDevId.Size = New System.Drawing.Size(62, 15)
        Me.lblDevId.Text = "Device ID:"
        '
        'lblVerify
        '
        Me.lblVerify.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblVerify.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblVerify.Location = New System.Drawing.Point(4, 4)
        Me.lblVerify.Name = "lblVerify"
        Me.lblVerify.Size = New System.Drawing.Size(187, 15)
        Me.lblVerify.Text = "moneyControl 2.0 - Verification"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.pnlVerify)
        Me.Controls.Add(Me.pnlYrGraph)
        Me.Controls.Add(Me.pnlCurrency)
        Me.Controls.Add(Me.pnlSubAccount)
        Me.Controls.Add(Me.pnlYear)
        Me.Controls.Add(Me.pnlBalSheet)
        Me.Controls.Add(Me.pnlLogin)
        Me.Controls.Add(Me.pnlLoginSetup)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.pnlRegister)
        Me.Controls.Add(Me.pnlMainScr)
        Me.Controls.Add(Me.pnlCalcTip)
        Me.Controls.Add(Me.pnlViewBudget)
        Me.Controls.Add(Me.pnlNewBudget)
        Me.Controls.Add(Me.pnlGroup)
        Me.Controls.Add(Me.pnlMonth)
        Me.Controls.Add(Me.pnlAccount)
        Me.Controls.Add(Me.pnlRPVoucher)
        Me.Controls.Add(Me.pnlContra)
        Me.Controls.Add(Me.pnlViewAll)
        Me.Controls.Add(Me.pnlModAc)
        Me.Controls.Add(Me.pnlAddAccount)
        Me.Controls.Add(Me.pnlAbout)
        Me.KeyPreview = True
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "moneyControl"
        Me.pnlAbout.ResumeLayout(False)
        Me.pnlAddAccount.ResumeLayout(False)
        Me.pnlModAc.ResumeLayout(False)
        Me.pnlEditAc.ResumeLayout(False)
        Me.pnlViewAll.ResumeLayout(False)
        Me.pnlContra.ResumeLayout(False)
        Me.pnlRPVoucher.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput1.ResumeLayout(False)
        Me.pnlAccount.ResumeLayout(False)
        Me.pnlMonth.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlProgress.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.pnlGroup.ResumeLayout(False)
        Me.pnlNewBudget.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.pnlABg.ResumeLayout(False)
        Me.pnlABg1.ResumeLayout(False)
        Me.pnlViewBudget.ResumeLayout(False)
        Me.pnlCalcTip.ResumeLayout(False)
        Me.pnlMainScr.ResumeLayout(False)
        Me.pnlRegister.ResumeLayout(False)
        Me.pnlBackup.ResumeLayout(False)
        Me.pnlLoginSetup.ResumeLayout(False)
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlFPass1.ResumeLayout(False)
        Me.pnlFPass2.ResumeLayout(False)
        Me.pnlBalSheet.ResumeLayout(False)
        Me.pnlYear.ResumeLayout(False)
        Me.pnlSubAccount.ResumeLayout(False)
        Me.pnlSubAcc.ResumeLayout(False)
        Me.pnlSubAcc1.ResumeLayout(False)
        Me.pnlYrGraph.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.pnlCurrency.ResumeLayout(False)
        Me.pnlVerify.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
